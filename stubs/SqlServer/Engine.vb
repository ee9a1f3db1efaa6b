' Stand-in for Microsoft SQL Server: runs the translated statements on the SQLite file.
''' <summary>What one client connection keeps between requests.</summary>
Public Class Session
    Public Id As Integer
    Public Vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Public VarTypes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public TranCount As Integer
    Public TranDesc As Long
    Public LastId As Object = DBNull.Value
End Class

''' <summary>The outcome of one statement: a result set, a row count and/or a transaction change.</summary>
Public Class Result
    Public Names, Types As String()
    Public Rows As List(Of Object())
    Public Count As Long = -1
    Public Cmd As Integer
    Public Env As Integer
End Class

Public Class SqlError
    Inherits Exception
    Public Number As Integer
    Public Sub New(msg As String, Optional number As Integer = 50000)
        MyBase.New(msg)
        Me.Number = number
    End Sub
End Class

Public Module Db
    Public Conn As SqliteConnection
    Public ReadOnly Gate As New Object
    Public Cur As Session
    Public Const DateFmt = "yyyy-MM-dd HH:mm:ss.fff"
    Public LastSql As String = ""
    ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    ReadOnly TrCmp As CompareInfo = CultureInfo.GetCultureInfo("tr-TR").CompareInfo
    ReadOnly LikeCache As New Dictionary(Of String, Regex)
    Dim nextDesc As Long

    Public Sub Open(file As String)
        Conn = New SqliteConnection("Data Source=" & file & ";Pooling=False")
        Conn.Open()
        Conn.CreateCollation("TRCI", Function(a As String, b As String) TrCmp.Compare(Fold(a), Fold(b), CompareOptions.None))
        Conn.CreateFunction("like", Function(p As Object, v As Object) LikeFn(p, v))
        Conn.CreateFunction("TCAST", Function(a As Object()) Conv(a(0), ToStr(a(1))))
        Conn.CreateFunction("TDT", Function(v As Object) Conv(v, "datetime", True))
        Conn.CreateFunction("SCOPE_IDENTITY", Function() Cur.LastId)
        Exec0("PRAGMA synchronous=NORMAL")
        Refresh()
    End Sub

    Public Sub Exec0(sqlText As String)
        LastSql = sqlText
        Using c = Conn.CreateCommand()
            c.CommandText = sqlText
            c.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Reloads the column catalogue from the tables' declared types.</summary>
    Public Sub Refresh()
        Cols.Clear()
        Dim tables As New List(Of String)
        Using c = Conn.CreateCommand()
            c.CommandText = "SELECT name FROM sqlite_master WHERE type = 'table' AND substr(name, 1, 7) <> 'sqlite_'"
            Using r = c.ExecuteReader()
                While r.Read() : tables.Add(r.GetString(0)) : End While
            End Using
        End Using
        For Each t In tables
            Using c = Conn.CreateCommand()
                c.CommandText = "PRAGMA table_info(""" & t & """)"
                Using r = c.ExecuteReader()
                    While r.Read()
                        If Not Cols.ContainsKey(r.GetString(1)) Then Cols(r.GetString(1)) = NormType(r.GetString(2))
                    End While
                End Using
            End Using
        Next
    End Sub

    ''' <summary>Runs one batch. Results go into res as they come, so an error keeps those before it.</summary>
    Public Sub Execute(s As Session, text As String, pars As Dictionary(Of String, Object), types As Dictionary(Of String, String), res As List(Of Result))
        Cur = s
        s.Vars.Clear() : s.VarTypes.Clear()
        For Each kv In pars : s.Vars(kv.Key) = kv.Value : Next
        For Each kv In types : s.VarTypes(kv.Key) = kv.Value : Next
        Dim ts = Tokenize(text)
        Clean(ts)
        For Each st In SplitStatements(ts)
            LastSql = Emit(st)
            Statement(s, st, res)
        Next
    End Sub

    Sub Statement(s As Session, st As List(Of Tok), res As List(Of Result))
        Select Case st(0).U
            Case "DECLARE"
                For Each p In Parts(st, 1, st.Count - 1)
                    Dim nm = st(p(0)).T, eq = -1
                    For j = p(0) To p(1)
                        If st(j).IsOp("=") Then eq = j : Exit For
                    Next
                    Dim tyEnd = If(eq > 0, eq - 1, p(1))
                    s.VarTypes(nm) = NormType(String.Concat(st.GetRange(p(0) + 1, tyEnd - p(0)).Where(Function(x) Not x.Kw("AS")).Select(Function(x) x.T)))
                    s.Vars(nm) = If(eq > 0, Eval(s, st.GetRange(eq + 1, p(1) - eq), s.VarTypes(nm)), DBNull.Value)
                Next
            Case "SET"
                If st.Count > 3 AndAlso st(1).K = TK.Par AndAlso st(2).IsOp("=") Then
                    Dim ty As String = Nothing
                    If Not s.VarTypes.TryGetValue(st(1).T, ty) Then Throw New SqlError("Must declare the scalar variable """ & st(1).T & """.", 137)
                    s.Vars(st(1).T) = Eval(s, st.GetRange(3, st.Count - 3), ty)
                End If
            Case "BEGIN"
                If st.Count < 2 OrElse Not st(1).Kw("TRAN", "TRANSACTION") Then Throw New SqlError("BEGIN ... END blocks are not supported by the SQL Server stand-in.")
                res.Add(Tran(s, 5))
            Case "COMMIT" : res.Add(Tran(s, 7))
            Case "ROLLBACK" : res.Add(Tran(s, 8))
            Case "CREATE" : Ddl(st)
            Case "SELECT", "INSERT", "UPDATE", "DELETE", "WITH"
                Dim r = Run(s, st)
                If r IsNot Nothing Then res.Add(r)
            Case Else
                Throw New SqlError("Statement not supported by the SQL Server stand-in: " & st(0).T)
        End Select
    End Sub

    Function Eval(s As Session, ex As List(Of Tok), ty As String) As Object
        Dim st As New List(Of Tok) From {New Tok(TK.Id, "SELECT")}
        st.AddRange(ex)
        Dim r = Run(s, st)
        Return Conv(If(r.Rows.Count > 0, r.Rows(0)(0), DBNull.Value), ty)
    End Function

    Function Run(s As Session, st As List(Of Tok)) As Result
        Dim its As List(Of Item) = Nothing
        FixOps(st, s.VarTypes)
        If st(0).Kw("SELECT") Then its = Items(st, 0, s.VarTypes)
        FixTop(st)
        If st(0).Kw("INSERT") AndAlso Not st(1).Kw("INTO") Then st.Insert(1, New Tok(TK.Id, "INTO"))
        FixFuncs(st)
        Dim r As New Result With {.Cmd = Array.IndexOf({"SELECT", "", "INSERT", "DELETE", "UPDATE"}, st(0).U) + &HC1}
        If r.Cmd = &HC0 Then r.Cmd = 0
        LastSql = Emit(st)
        Using c = Conn.CreateCommand()
            c.CommandText = LastSql
            For Each kv In s.Vars : c.Parameters.AddWithValue(kv.Key, If(kv.Value, DBNull.Value)) : Next
            Using rd = c.ExecuteReader()
                If rd.FieldCount > 0 Then
                    r.Rows = New List(Of Object())
                    r.Names = Enumerable.Range(0, rd.FieldCount).Select(Function(k) rd.GetName(k)).ToArray()
                    While rd.Read()
                        Dim row(rd.FieldCount - 1) As Object
                        rd.GetValues(row)
                        r.Rows.Add(row)
                    End While
                End If
                rd.Close()
                If r.Cmd > &HC1 Then r.Count = rd.RecordsAffected
            End Using
        End Using
        ' SCOPE_IDENTITY() returns this value, which is SQLite's last_insert_rowid() after any
        ' insert of at least one row. A table without an identity column therefore still gives its
        ' rowid, where SQL Server would give NULL.
        If st(0).Kw("INSERT") AndAlso r.Count > 0 Then
            Using c = Conn.CreateCommand()
                c.CommandText = "SELECT last_insert_rowid()"
                s.LastId = c.ExecuteScalar()
            End Using
        End If
        If r.Rows Is Nothing Then Return r
        If r.Cmd = &HC1 OrElse r.Cmd = 0 OrElse r.Count < 0 Then r.Count = r.Rows.Count
        OutTypes(r, its)
        Return r
    End Function

    ''' <summary>Names and types of the result columns: from the select list, else the catalogue, else the values.</summary>
    Sub OutTypes(r As Result, its As List(Of Item))
        Dim n = r.Names.Length, ty(n - 1) As String
        If its IsNot Nothing Then
            Dim fs = its.FindIndex(Function(x) x.Star), ls = its.FindLastIndex(Function(x) x.Star)
            For k = 0 To its.Count - 1
                Dim pos = If(fs < 0 OrElse k < fs, k, If(k > ls, n - (its.Count - k), -1))
                If pos < 0 OrElse pos >= n OrElse (fs < 0 AndAlso its.Count <> n) Then Continue For
                ty(pos) = its(k).Type
                r.Names(pos) = If(its(k).Name, "")
            Next
        End If
        For k = 0 To n - 1
            If String.IsNullOrEmpty(ty(k)) Then Cols.TryGetValue(r.Names(k), ty(k))
            ty(k) = Finish(If(ty(k), ""), r.Rows, k)
        Next
        r.Types = ty
    End Sub

    Function Finish(t As String, rows As List(Of Object()), k As Integer) As String
        Dim vals = rows.Select(Function(x) x(k)).Where(Function(v) Not IsNull(v)).ToList()
        If t = "" Then
            If vals.Any(Function(v) TypeOf v Is Byte()) Then
                t = "varbinary"
            ElseIf vals.Any(Function(v) TypeOf v Is String) OrElse vals.Count = 0 Then
                t = "nvarchar"
            ElseIf vals.Any(Function(v) TypeOf v Is Double) Then
                t = "decimal"
            Else
                t = "int"
            End If
        End If
        ' Result metadata here depends on the rows. A column typed int becomes decimal when any
        ' value has a fraction, and bigint when any value exceeds Integer.MaxValue. A plain
        ' decimal gets precision 38, and its scale is the most digits after the point among the
        ' values rounded to 8 places: 1.5 and 2.125 give decimal(38,3). SQL Server's metadata
        ' never depends on the rows returned.
        If t.EndsWith("int") AndAlso vals.Any(Function(v) TypeOf v Is Double AndAlso CDbl(v) <> Math.Floor(CDbl(v))) Then t = "decimal"
        If t = "int" AndAlso vals.Any(Function(v) Math.Abs(ToDec(v)) > Integer.MaxValue) Then t = "bigint"
        If t = "decimal" Then
            Dim sc = 0
            For Each v In vals
                Dim x = Math.Round(ToDec(v), 8).ToString(Inv)
                If x.Contains("."c) Then sc = Math.Max(sc, x.TrimEnd("0"c).Length - x.IndexOf("."c) - 1)
            Next
            t = "decimal(38," & sc & ")"
        End If
        If t = "nvarchar" AndAlso vals.Any(Function(v) ToStr(v).Length > 4000) Then t = "nvarchar(max)"
        If t = "varbinary" AndAlso vals.Any(Function(v) ToBytes(v).Length > 8000) Then t = "varbinary(max)"
        Return t
    End Function

    ''' <summary>kind 5 begin, 7 commit, 8 rollback (the TDS transaction request numbers).</summary>
    Public Function Tran(s As Session, kind As Integer) As Result
        Dim r As New Result
        Select Case kind
            Case 5
                If s.TranCount = 0 Then
                    ' Each session's transaction is a savepoint on the one shared SQLite
                    ' connection, so sessions are not isolated. Other connections' statements run
                    ' inside it, and a COMMIT releases, or a ROLLBACK discards, their later
                    ' savepoints and writes too. SQL Server keeps each session's transaction
                    ' apart.
                    Exec0("SAVEPOINT s" & s.Id)
                    nextDesc += 1 : s.TranDesc = nextDesc : r.Env = 8
                End If
                s.TranCount += 1
            Case 7
                If s.TranCount = 0 Then Throw New SqlError("The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.", 3902)
                s.TranCount -= 1
                If s.TranCount = 0 Then Exec0("RELEASE s" & s.Id) : r.Env = 9
            Case 8
                If s.TranCount = 0 Then Throw New SqlError("The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.", 3903)
                s.TranCount = 0 : r.Env = 10
                Exec0("ROLLBACK TO s" & s.Id) : Exec0("RELEASE s" & s.Id)
        End Select
        Return r
    End Function

    Sub Ddl(st As List(Of Tok))
        If st(0).Kw("CREATE") AndAlso st(1).Kw("TABLE") Then
            Dim trig As New List(Of String)
            Exec0(CreateTable(st, trig))
            For Each t In trig : Exec0(t) : Next
        Else
            Exec0(Emit(st))
        End If
        Refresh()
    End Sub

    ' ---- values

    Public Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    ''' <summary>Case- and trailing-space-insensitive form; the four Turkish i's are one letter.</summary>
    Public Function Fold(s As String) As String
        Dim a = s.TrimEnd(" "c).ToCharArray()
        For i = 0 To a.Length - 1
            a(i) = If("iıİ".Contains(a(i)), "I"c, Char.ToUpperInvariant(a(i)))
        Next
        Return New String(a)
    End Function

    ''' <summary>T-SQL LIKE (% and _) on the folded text.</summary>
    Function LikeFn(p As Object, v As Object) As Object
        If IsNull(p) OrElse IsNull(v) Then Return Nothing
        Dim rx As Regex = Nothing
        If Not LikeCache.TryGetValue(ToStr(p), rx) Then
            ' Only % and _ act as wildcards. Regex.Escape makes [ and ] literal, so '[AB]%'
            ' matches only text that starts with the four characters '[AB]'. T-SQL LIKE reads [AB]
            ' as one character from a set.
            rx = New Regex("^" & Regex.Escape(Fold(ToStr(p))).Replace("%", ".*").Replace("_", ".") & "$", RegexOptions.Singleline)
            LikeCache(ToStr(p)) = rx
        End If
        Return If(rx.IsMatch(Fold(ToStr(v))), 1L, 0L)
    End Function

    Public Function ToStr(v As Object) As String
        If IsNull(v) Then Return ""
        If TypeOf v Is String Then Return CStr(v)
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
        If TypeOf v Is Double Then Return CDbl(v).ToString(Inv)
        Return Convert.ToString(v, Inv)
    End Function

    Public Function ToDec(v As Object) As Decimal
        If IsNull(v) Then Return 0
        If TypeOf v Is Long OrElse TypeOf v Is Integer Then Return CDec(v)
        If TypeOf v Is Double Then
            Dim d = CDbl(v)
            Return If(Double.IsNaN(d) OrElse Math.Abs(d) > 7.9E+28, 0D, CDec(d))
        End If
        Dim s = ToStr(v).Trim(), r As Decimal
        If Decimal.TryParse(s, NumberStyles.Float, Inv, r) Then Return r
        Return If(s.Equals("true", StringComparison.OrdinalIgnoreCase), 1D, 0D)
    End Function

    Public Function ToDbl(v As Object) As Double
        If TypeOf v Is Double Then Return CDbl(v)
        Return CDbl(ToDec(v))
    End Function

    Public Function ToBytes(v As Object) As Byte()
        If TypeOf v Is Byte() Then Return CType(v, Byte())
        Return Encoding.UTF8.GetBytes(ToStr(v))
    End Function

    ReadOnly DateFormats As String() = {DateFmt, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyyMMdd", "yyyyMMdd HH:mm:ss",
        "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "dd.MM.yyyy", "dd.MM.yyyy HH:mm:ss"}

    Public Function ParseDate(s As String, ByRef d As DateTime) As Boolean
        Return DateTime.TryParseExact(s.Trim(), DateFormats, Inv, DateTimeStyles.None, d)
    End Function

    Public Function ToDate(v As Object, ByRef d As DateTime) As Boolean
        If IsNull(v) Then Return False
        If TypeOf v Is Long Then Return ParseDate(CLng(v).ToString(Inv), d)
        Return ParseDate(ToStr(v), d)
    End Function

    ''' <summary>CAST to a T-SQL type, giving the SQLite value that type is stored as.</summary>
    Public Function Conv(v As Object, tyText As String, Optional lenient As Boolean = False) As Object
        If IsNull(v) Then Return DBNull.Value
        Dim raw = tyText.ToLowerInvariant().Replace(" ", ""), nt = NormType(raw)
        Select Case True
            Case nt = "bit"
                Dim s = ToStr(v).Trim()
                If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return 1L
                If s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return 0L
                Return If(ToDec(v) <> 0, 1L, 0L)
            ' Text that is not a number becomes 0 (and 'true' becomes 1) instead of failing.
            ' CAST('abc' AS int) gives 0 here, where SQL Server raises a conversion error.
            Case nt.EndsWith("int") : Return CLng(Math.Truncate(ToDec(v)))
            Case nt.StartsWith("decimal")
                ' The rounded decimal is stored as a Double, so digits beyond what a double holds
                ' are lost. SQL Server keeps decimal values exact.
                Return CDbl(Math.Round(ToDec(v), CInt(nt.Split(","c)(1).TrimEnd(")"c)), MidpointRounding.AwayFromZero))
            Case nt = "float" : Return ToDbl(v)
            Case nt = "datetime"
                Dim d As DateTime
                If Not ToDate(v, d) Then If lenient Then Return v Else Throw New SqlError("Conversion failed when converting date and/or time from character string.", 241)
                Return If(raw = "date", d.Date, d).ToString(DateFmt, Inv)
            Case nt = "varbinary" : Return ToBytes(v)
            Case nt = "nvarchar"
                Return ToStr(v)
        End Select
        Return v
    End Function
End Module
