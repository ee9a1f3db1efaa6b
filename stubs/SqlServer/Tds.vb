' Stand-in for Microsoft SQL Server: one client connection speaking TDS 7.x.
Imports System.Net.Sockets
Imports System.Numerics

Public Class Tds
    ReadOnly client As TcpClient
    ReadOnly ns As NetworkStream
    ReadOnly s As New Session
    ReadOnly o As New MemoryStream
    Shared ids As Integer
    Dim pkt As Integer = 4096
    ' SQL_Latin1_General_CP1_CI_AS
    Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub New(c As TcpClient)
        client = c : ns = c.GetStream()
        s.Id = Threading.Interlocked.Increment(ids)
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Integer, data As Byte() = Nothing
                If Not Receive(type, data) Then Exit Do
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10 : Login(data)
                    Case 1 : Batch(data)
                    Case 3 : Rpc(data)
                    Case &HE : Tm(data)
                    Case 6 : Done(&HFD, &H20, 0, 0) : Flush()
                End Select
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine(ex)
        Finally
            If s.TranCount > 0 Then
                SyncLock Gate
                    Try
                        Tran(s, 8)
                    Catch
                    End Try
                End SyncLock
            End If
            client.Close()
        End Try
    End Sub

    Function Receive(ByRef type As Integer, ByRef data As Byte()) As Boolean
        Dim m As New MemoryStream, h(7) As Byte
        Do
            Try
                ns.ReadExactly(h, 0, 8)
            Catch ex As EndOfStreamException
                Return False
            End Try
            type = h(0)
            Dim b((h(2) * 256 + h(3)) - 9) As Byte
            ns.ReadExactly(b, 0, b.Length)
            m.Write(b, 0, b.Length)
            If (h(1) And 1) <> 0 Then Exit Do
        Loop
        data = m.ToArray()
        Return True
    End Function

    Sub Flush()
        Dim b = o.ToArray(), pos = 0, id = 1, w As New MemoryStream
        o.SetLength(0)
        Do
            Dim n = Math.Min(pkt - 8, b.Length - pos)
            w.Write({4, CByte(If(pos + n >= b.Length, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 0, CByte(id And 255), 0})
            w.Write(b, pos, n)
            pos += n : id += 1
        Loop While pos < b.Length
        ns.Write(w.ToArray())
    End Sub

    Sub W8(v As Integer)
        o.WriteByte(CByte(v And 255))
    End Sub
    Sub W16(v As Integer)
        o.Write(BitConverter.GetBytes(CUShort(v And &HFFFF)))
    End Sub
    Sub W32(v As Long)
        o.Write(BitConverter.GetBytes(CUInt(v And &HFFFFFFFFL)))
    End Sub
    Sub W64(v As Long)
        o.Write(BitConverter.GetBytes(v))
    End Sub
    Sub BVar(t As String)
        W8(t.Length) : o.Write(Encoding.Unicode.GetBytes(t))
    End Sub

    Sub PreLogin()
        ' VERSION, ENCRYPTION = not supported (so no TLS at all), INSTOPT, MARS off
        Dim opts = {New Byte() {15, 0, 7, 208, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0}}
        Dim tokens = {0, 1, 2, 4}, off = opts.Length * 5 + 1
        For i = 0 To opts.Length - 1
            W8(tokens(i)) : W8(off >> 8) : W8(off) : W8(0) : W8(opts(i).Length)
            off += opts(i).Length
        Next
        W8(&HFF)
        For Each b In opts : o.Write(b) : Next
        Flush()
    End Sub

    Sub Env(type As Integer, nv As String, ov As String)
        W8(&HE3) : W16(3 + 2 * (nv.Length + ov.Length)) : W8(type) : BVar(nv) : BVar(ov)
    End Sub

    Sub Login(d As Byte())
        ' The client's TDS version (7.2 or later) is echoed back; its LOGIN7 field is little-endian.
        Dim ver = d.Skip(4).Take(4).Reverse().ToArray()
        ' The user name and password in LOGIN7 are never read, so every login succeeds, unlike SQL
        ' Server. The requested database is only echoed in the ENVCHANGE, and every connection
        ' works on the same SQLite file.
        Dim ps = BitConverter.ToInt32(d, 8)
        If ps >= 512 AndAlso ps <= 32767 Then pkt = ps
        Dim dbName = Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, 68), BitConverter.ToUInt16(d, 70) * 2)
        Env(1, If(dbName = "", "master", dbName), "master")
        W8(&HE3) : W16(8) : W8(7) : W8(5) : o.Write(Collation) : W8(0)
        Env(2, "us_english", "")
        Dim prog = "Microsoft SQL Server"
        W8(&HAD) : W16(10 + prog.Length * 2) : W8(1)
        o.Write(ver)
        BVar(prog) : W8(15) : W8(0) : W8(7) : W8(208)
        Env(4, pkt.ToString(), "4096")
        Done(&HFD, 0, 0, 0)
        Flush()
    End Sub

    ''' <summary>Length of ALL_HEADERS, which TDS 7.2 and later put before each request.</summary>
    Function Headers(d As Byte()) As Integer
        Return BitConverter.ToInt32(d, 0)
    End Function

    Sub Batch(d As Byte())
        Dim p = Headers(d)
        Exec(Encoding.Unicode.GetString(d, p, d.Length - p), New Dictionary(Of String, Object), New Dictionary(Of String, String), False)
    End Sub

    Sub Rpc(d As Byte())
        Dim p = Headers(d), nl = BitConverter.ToUInt16(d, p), name As String
        p += 2
        If nl = &HFFFF Then
            name = "#" & BitConverter.ToUInt16(d, p) : p += 2
        Else
            name = Encoding.Unicode.GetString(d, p, nl * 2) : p += nl * 2
        End If
        p += 2
        ' sp_executesql: the statement, the parameter declarations, then the parameters by name
        Dim pars As New Dictionary(Of String, Object), types As New Dictionary(Of String, String), stmt As Object = Nothing
        Try
            If Not (name = "#10" OrElse name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase)) Then
                Throw New SqlError("Only sp_executesql is supported by the SQL Server stand-in, not " & name & ".", 2812)
            End If
            Dim i = 0
            While p < d.Length AndAlso d(p) <> &H80 AndAlso d(p) <> &HFF
                Dim n = d(p), k = "@" & Encoding.Unicode.GetString(d, p + 1, n * 2).ToUpperInvariant().TrimStart("@"c), ty = ""
                p += 2 + n * 2
                Dim v = Param(d, p, ty)
                If i = 0 Then stmt = v
                If i >= 2 Then pars(k) = v : types(k) = ty
                i += 1
            End While
        Catch ex As Exception
            Fail(ex, &HFE) : Flush() : Return
        End Try
        Exec(ToStr(stmt), pars, types, True)
    End Sub

    ''' <summary>Reads one RPC parameter value (TYPE_INFO and data) as a value SQLite can bind.</summary>
    Function Param(d As Byte(), ByRef p As Integer, ByRef ty As String) As Object
        Dim t = d(p), n As Integer
        p += 1
        Select Case t
            Case &H26, &H68, &H6D, &H6F
                ty = If(t = &H26, If(d(p) = 8, "bigint", "int"), If(t = &H68, "bit", If(t = &H6D, "float", "datetime")))
                n = d(p + 1) : p += 2 + n
                Return If(n = 0, DBNull.Value, Fixed(t, d, p - n, n))
            Case &H6A, &H6C
                Dim sc = d(p + 2)
                n = d(p + 3) : p += 4 + n : ty = "decimal"
                If n = 0 Then Return DBNull.Value
                Dim mag = New BigInteger(d.Skip(p - n + 1).Take(n - 1).Concat({CByte(0)}).ToArray())
                Dim v = CDec(mag) / CDec(Math.Pow(10, sc))
                ' The value reaches SQLite as a Double, so digits beyond a double's precision are
                ' lost, where SQL Server keeps decimal parameters exact.
                Return CDbl(If(d(p - n) = 0, -v, v))
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD, &H63, &H23, &H22
                Dim bin = t = &HA5 OrElse t = &HAD OrElse t = &H22, isLong = t = &H63 OrElse t = &H23 OrElse t = &H22
                Dim max = If(isLong, 0, CInt(BitConverter.ToUInt16(d, p)))
                p += If(isLong, 4, 2) + If(bin, 0, 5)
                ty = If(bin, "varbinary", "nvarchar")
                Dim m As New MemoryStream
                If max = &HFFFF Then
                    If BitConverter.ToInt64(d, p) = -1 Then p += 8 : Return DBNull.Value
                    p += 8
                    Do
                        n = BitConverter.ToInt32(d, p) : p += 4
                        If n = 0 Then Exit Do
                        m.Write(d, p, n) : p += n
                    Loop
                Else
                    n = If(isLong, BitConverter.ToInt32(d, p), BitConverter.ToUInt16(d, p))
                    p += If(isLong, 4, 2)
                    If n = If(isLong, -1, &HFFFF) Then Return DBNull.Value
                    m.Write(d, p, n) : p += n
                End If
                Dim bytes = m.ToArray()
                If bin Then Return bytes
                Return If(t = &HE7 OrElse t = &HEF OrElse t = &H63, Encoding.Unicode.GetString(bytes), Encoding.Latin1.GetString(bytes))
        End Select
        ' Any other parameter type, such as date, datetime2, uniqueidentifier or money, ends in
        ' this error, while SQL Server accepts them.
        Throw New SqlError("Parameter type 0x" & t.ToString("X2") & " is not supported by the SQL Server stand-in.")
    End Function

    Shared Function Fixed(t As Integer, d As Byte(), p As Integer, n As Integer) As Object
        Select Case t
            Case &H26 : Return If(n = 1, CLng(d(p)), If(n = 2, CLng(BitConverter.ToInt16(d, p)), If(n = 4, CLng(BitConverter.ToInt32(d, p)), BitConverter.ToInt64(d, p))))
            Case &H68 : Return If(d(p) <> 0, 1L, 0L)
            Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(d, p)), BitConverter.ToDouble(d, p))
            Case &H6F
                Dim dt = New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(d, p)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(d, p + 4) * 10 / 3.0))
                Return dt.ToString(DateFmt, CultureInfo.InvariantCulture)
        End Select
        Return Nothing
    End Function

    Sub Tm(d As Byte())
        Dim p = Headers(d), kind As Integer = BitConverter.ToUInt16(d, p)
        Dim r As Result = Nothing
        SyncLock Gate
            Try
                Cur = s
                If kind = 5 OrElse kind = 7 OrElse (kind = 8 AndAlso s.TranCount > 0) Then r = Tran(s, kind)
            Catch ex As Exception
                Fail(ex, &HFD) : Flush() : Return
            End Try
        End SyncLock
        If r IsNot Nothing Then EnvTran(r.Env)
        Done(&HFD, 0, 0, 0)
        Flush()
    End Sub

    Sub EnvTran(kind As Integer)
        If kind = 0 Then Return
        W8(&HE3) : W16(11) : W8(kind)
        If kind = 8 Then
            W8(8) : W64(s.TranDesc) : W8(0)
        Else
            W8(0) : W8(8) : W64(s.TranDesc)
        End If
    End Sub

    Sub Exec(text As String, pars As Dictionary(Of String, Object), types As Dictionary(Of String, String), rpc As Boolean)
        Dim res As New List(Of Result), err As Exception = Nothing
        SyncLock Gate
            Try
                ' Gate lets only one request from any connection run at a time. Any error ends the
                ' whole batch, and later statements never run. In SQL Server many errors, such as
                ' a constraint violation, end only that statement.
                Execute(s, text, pars, types, res)
            Catch ex As Exception
                err = ex
                Console.Error.WriteLine("error: " & ex.Message & " | " & LastSql)
            End Try
        End SyncLock
        For Each r In res
            EnvTran(r.Env)
            If r.Names IsNot Nothing Then Rows(r)
            If r.Names IsNot Nothing OrElse r.Cmd <> 0 Then Done(If(rpc, &HFF, &HFD), &H11, r.Cmd, Math.Max(r.Count, 0))
        Next
        If err IsNot Nothing Then
            Fail(err, If(rpc, &HFE, &HFD))
        ElseIf rpc Then
            W8(&H79) : W32(0) : Done(&HFE, 0, 0, 0)
        Else
            Done(&HFD, 0, 0, 0)
        End If
        Flush()
    End Sub

    Sub Done(token As Integer, status As Integer, cmd As Integer, count As Long)
        W8(token) : W16(status) : W16(cmd)
        W64(count)
    End Sub

    Sub Fail(ex As Exception, token As Integer)
        Dim msg = ex.Message, num = If(TypeOf ex Is SqlError, CType(ex, SqlError).Number, 50000), srv = "SQLSTANDIN"
        Dim m = Regex.Match(msg, "^SQLite Error \d+: '(.*)'\.?$", RegexOptions.Singleline)
        If m.Success Then msg = m.Groups(1).Value
        m = Regex.Match(msg, "^no such (table|column): (.*)$")
        If m.Success Then
            num = If(m.Groups(1).Value = "table", 208, 207)
            msg = "Invalid " & If(num = 208, "object", "column") & " name '" & m.Groups(2).Value & "'."
        End If
        If msg.Length > 4000 Then msg = msg.Substring(0, 4000)
        W8(&HAA) : W16(12 + 2 * (msg.Length + srv.Length) + 4)
        W32(num) : W8(1) : W8(16) : W16(msg.Length) : o.Write(Encoding.Unicode.GetBytes(msg)) : BVar(srv) : BVar("")
        W32(1)
        Done(token, 2, 0, 0)
    End Sub

    ''' <summary>COLMETADATA and the ROW tokens of a result set.</summary>
    Sub Rows(r As Result)
        W8(&H81) : W16(r.Names.Length)
        For i = 0 To r.Names.Length - 1
            W32(0)
            ' Every column is marked nullable with user type 0, and every string column is sent as
            ' 8000-byte or max nvarchar with the fixed collation. SQL Server reports each column's
            ' real nullability, length and collation.
            W16(1)
            Dim t = r.Types(i)
            Select Case True
                Case t.EndsWith("int") : W8(&H26) : W8(IntLen(t))
                Case t = "bit" : W8(&H68) : W8(1)
                Case t = "float" : W8(&H6D) : W8(8)
                Case t = "datetime" : W8(&H6F) : W8(8)
                Case t.StartsWith("decimal")
                    Dim ps = DecPS(t)
                    W8(&H6A) : W8(DecLen(ps(0))) : W8(ps(0)) : W8(ps(1))
                Case t.StartsWith("varbinary") : W8(&HA5) : W16(If(t.EndsWith("(max)"), &HFFFF, 8000))
                Case Else : W8(&HE7) : W16(If(t.EndsWith("(max)"), &HFFFF, 8000)) : o.Write(Collation)
            End Select
            BVar(r.Names(i))
        Next
        For Each row In r.Rows
            W8(&HD1)
            For i = 0 To row.Length - 1
                Value(r.Types(i), row(i))
            Next
        Next
    End Sub

    Shared Function IntLen(t As String) As Integer
        Return If(t = "bigint", 8, If(t = "smallint", 2, If(t = "tinyint", 1, 4)))
    End Function
    Shared Function DecPS(t As String) As Integer()
        Return t.Substring(8).TrimEnd(")"c).Split(","c).Select(Function(x) CInt(x)).ToArray()
    End Function
    Shared Function DecLen(prec As Integer) As Integer
        Return If(prec <= 9, 5, If(prec <= 19, 9, If(prec <= 28, 13, 17)))
    End Function

    Sub Value(t As String, v As Object)
        Dim nul = IsNull(v)
        Select Case True
            Case t.EndsWith("int")
                Dim n = IntLen(t)
                W8(If(nul, 0, n))
                If Not nul Then o.Write(BitConverter.GetBytes(CLng(Math.Truncate(ToDec(v)))), 0, n)
            Case t = "bit"
                If nul Then
                    W8(0)
                Else
                    W8(1) : W8(CLng(Conv(v, "bit")))
                End If
            Case t = "float"
                If nul Then W8(0) Else W8(8) : W64(BitConverter.DoubleToInt64Bits(ToDbl(v)))
            Case t = "datetime"
                Dim d As DateTime
                If nul OrElse Not ToDate(v, d) Then
                    W8(0)
                Else
                    ' Time is rounded to 1/300 s ticks but capped at the day's last tick. So
                    ' 23:59:59.999 (86,399,999 ms × 0.3 rounds to 25,920,000, capped to
                    ' 25,919,999) goes out as 23:59:59.997 on the same day, where SQL Server
                    ' rounds it up to the next day's midnight.
                    Dim ticks = Math.Min(CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)), 25919999L)
                    W8(8) : W32((d.Date - New DateTime(1900, 1, 1)).Days) : W32(ticks)
                End If
            Case t.StartsWith("decimal")
                Dim ps = DecPS(t), n = DecLen(ps(0))
                If nul Then W8(0) : Return
                Dim x = Math.Round(ToDec(v), ps(1), MidpointRounding.AwayFromZero)
                Dim mag = New BigInteger(Decimal.Truncate(Math.Abs(x) * CDec(Math.Pow(10, ps(1))))).ToByteArray()
                W8(n) : W8(If(x < 0, 0, 1))
                For i = 0 To n - 2
                    W8(If(i < mag.Length, mag(i), 0))
                Next
            Case Else
                Dim b = If(nul, Nothing, If(t.StartsWith("varbinary"), ToBytes(v), Encoding.Unicode.GetBytes(ToStr(v))))
                If t.EndsWith("(max)") Then
                    If nul Then W64(-1) : Return
                    W64(b.Length)
                    If b.Length > 0 Then W32(b.Length) : o.Write(b)
                    W32(0)
                ElseIf nul Then
                    W16(&HFFFF)
                Else
                    W16(b.Length) : o.Write(b)
                End If
        End Select
    End Sub
End Class
