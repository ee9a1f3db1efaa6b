' Stand-in for Microsoft SQL Server: command line, creation of the SQLite file, the listener.
Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices

Module Program
    Dim term As PosixSignalRegistration

    Function Main(args As String()) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: SqlServer <port> <sqlite-file> [sql-file ...]")
            Return 2
        End If
        Dim port = CInt(args(0)), file = args(1), isNew = Not IO.File.Exists(file), current = ""
        Db.Open(file)
        If isNew Then
            ' Each T-SQL file runs through the same translator, batch by batch (GO lines), in one transaction.
            Try
                Dim s As New Session
                Cur = s
                Exec0("BEGIN")
                For Each f In args.Skip(2)
                    current = f
                    For Each b In Regex.Split(IO.File.ReadAllText(f), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                        Execute(s, b, New Dictionary(Of String, Object), New Dictionary(Of String, String), New List(Of Result))
                    Next
                Next
                Exec0("COMMIT")
            Catch ex As Exception
                Console.Error.WriteLine("error in " & current & ": " & ex.Message & Environment.NewLine & "statement: " & LastSql)
                Conn.Close()
                IO.File.Delete(file)
                Return 1
            End Try
        End If
        ' Connections are accepted only on the loopback address, one background thread per client.
        ' A SQL Server with TCP enabled listens on the addresses it is configured for.
        Dim l As New TcpListener(IPAddress.Loopback, port)
        l.Start()
        term = PosixSignalRegistration.Create(PosixSignal.SIGTERM, Sub(c) Environment.Exit(0))
        AddHandler Console.CancelKeyPress, Sub(o, e) Environment.Exit(0)
        Console.WriteLine("listening on " & port)
        Console.Out.Flush()
        Do
            Dim c = l.AcceptTcpClient()
            c.NoDelay = True
            Dim t As New Threading.Thread(AddressOf New Tds(c).Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Function
End Module
