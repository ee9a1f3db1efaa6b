' Stand-in for Microsoft SQL Server: runs the translated statements on the SQLite file.
''' <summary>What one client connection keeps between requests.</summary>
Public Class Session
    Public Id As Integer
    Public Vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Public VarTypes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public TranCount As Integer
    Public TranDesc As Long
    Public LastId As Object = DBNull.Value
    Public RowCount As Long
    Public NoCount As Boolean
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
        Conn.CreateFunction("like", Function(p As Object, v As Object) LikeFn(p, v, Nothing))
        Conn.CreateFunction("like", Function(p As Object, v As Object, e As Object) LikeFn(p, v, e))
        Conn.CreateFunction("TCAST", Function(a As Object()) Conv(a(0), ToStr(a(1)), If(a.Length > 2, a(2), Nothing)))
        Conn.CreateFunction("TDT", Function(v As Object) As Object
                                       Dim d As DateTime
                                       Return If(ToDate(v, d), d.ToString(DateFmt, Inv), v)
                                   End Function)
        Conn.CreateFunction("GETDATE", Function() DateTime.Now.ToString(DateFmt, Inv))
        Conn.CreateFunction("SYSDATETIME", Function() DateTime.Now.ToString(DateFmt, Inv))
        Conn.CreateFunction("DATEADD", Function(p As Object, n As Object, v As Object) As Object
                                           Dim d As DateTime
                                           If IsNull(n) OrElse Not ToDate(v, d) Then Return Nothing
                                           Return DateAdd(ToStr(p), ToDec(n), d).ToString(DateFmt, Inv)
                                       End Function)
        Conn.CreateFunction("DATEDIFF", Function(p As Object, x As Object, y As Object) As Object
                                            Dim a, b As DateTime
                                            If Not ToDate(x, a) OrElse Not ToDate(y, b) Then Return Nothing
                                            Return DateDiff(ToStr(p), a, b)
                                        End Function)
        Conn.CreateFunction("DATEPART", Function(p As Object, v As Object) DatePart(ToStr(p), v))
        Conn.CreateFunction("YEAR", Function(v As Object) DatePart("year", v))
        Conn.CreateFunction("MONTH", Function(v As Object) DatePart("month", v))
        Conn.CreateFunction("DAY", Function(v As Object) DatePart("day", v))
        Conn.CreateFunction("LEN", Function(v As Object) If(IsNull(v), Nothing, CObj(CLng(ToStr(v).TrimEnd(" "c).Length))))
        Conn.CreateFunction("CHARINDEX", Function(a As Object()) As Object
                                             If IsNull(a(0)) OrElse IsNull(a(1)) Then Return Nothing
                                             Dim st = If(a.Length > 2 AndAlso Not IsNull(a(2)), Math.Max(CInt(ToDec(a(2))) - 1, 0), 0)
                                             Dim h = Fold(ToStr(a(1)))
                                             Return CLng(If(st > h.Length, -1, h.IndexOf(Fold(ToStr(a(0))), st, StringComparison.Ordinal)) + 1)
                                         End Function)
        Conn.CreateFunction("TLEFT", Function(v As Object, n As Object) If(IsNull(v), Nothing, CObj(New String(ToStr(v).Take(CInt(ToDec(n))).ToArray()))))
        Conn.CreateFunction("TRIGHT", Function(v As Object, n As Object) As Object
                                          If IsNull(v) Then Return Nothing
                                          Dim s = ToStr(v)
                                          Return s.Substring(Math.Max(0, s.Length - CInt(ToDec(n))))
                                      End Function)
        Conn.CreateFunction("SCOPE_IDENTITY", Function() Cur.LastId)
        Conn.CreateFunction("ROWCOUNT_", Function() Cur.RowCount)
        Conn.CreateFunction("TRANCOUNT_", Function() CLng(Cur.TranCount))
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
        Cols.Clear() : TableCols.Clear() : Identity.Clear()
        Dim tables As New List(Of String)
        Using c = Conn.CreateCommand()
            c.CommandText = "SELECT name FROM sqlite_master WHERE type = 'table' AND substr(name, 1, 7) <> 'sqlite_'"
            Using r = c.ExecuteReader()
                While r.Read() : tables.Add(r.GetString(0)) : End While
            End Using
        End Using
        For Each t In tables
            Dim l As New List(Of String)
            TableCols(t) = l
            Using c = Conn.CreateCommand()
                c.CommandText = "PRAGMA table_info(""" & t & """)"
                Using r = c.ExecuteReader()
                    While r.Read()
                        Dim n = r.GetString(1), ty = r.GetString(2)
                        l.Add(n)
                        If ty = "INTEGER" AndAlso r.GetInt64(5) = 1 Then Identity(t) = n
                        If Not Cols.ContainsKey(n) Then Cols(n) = NormType(ty)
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
                ElseIf st.Count > 2 AndAlso st(1).Kw("NOCOUNT") Then
                    s.NoCount = st(2).Kw("ON")
                End If
            Case "BEGIN"
                If st.Count < 2 OrElse Not st(1).Kw("TRAN", "TRANSACTION") Then Throw New SqlError("BEGIN ... END blocks are not supported by the SQL Server stand-in.")
                res.Add(Tran(s, 5))
            Case "COMMIT" : res.Add(Tran(s, 7))
            Case "ROLLBACK" : res.Add(Tran(s, 8))
            Case "PRINT", "USE"
            Case "CREATE", "ALTER", "DROP", "TRUNCATE" : Ddl(st)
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
        Dim its As List(Of Item) = Nothing, assign = False
        FixOps(st, s.VarTypes)
        If st(0).Kw("SELECT") Then
            its = Items(st, 0, s.VarTypes)
            For k = its.Count - 1 To 0 Step -1
                If its(k).Var IsNot Nothing Then st.RemoveRange(its(k).A - 2, 2) : assign = True
            Next
        End If
        FixTop(st)
        If st(0).Kw("INSERT") Then FixInsert(st)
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
        If st(0).Kw("INSERT") AndAlso r.Count > 0 Then
            Using c = Conn.CreateCommand()
                c.CommandText = "SELECT last_insert_rowid()"
                s.LastId = c.ExecuteScalar()
            End Using
        End If
        s.RowCount = If(r.Rows IsNot Nothing, r.Rows.Count, Math.Max(r.Count, 0))
        If r.Rows Is Nothing Then Return r
        If assign Then
            If r.Rows.Count > 0 Then
                Dim k = 0
                For Each it In its.Where(Function(x) x.Var IsNot Nothing)
                    s.Vars(it.Var) = Conv(r.Rows.Last()(its.IndexOf(it)), PType(s.VarTypes, it.Var))
                Next
            End If
            Return Nothing
        End If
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
        ElseIf st(0).Kw("ALTER") AndAlso st.Count > 4 AndAlso st(1).Kw("TABLE") AndAlso st(3).Kw("ADD") AndAlso Not st(4).Kw("CONSTRAINT", "PRIMARY", "FOREIGN", "UNIQUE", "CHECK") Then
            For Each p In Parts(st, 4, st.Count - 1)
                Exec0("ALTER TABLE " & Emit({st(2)}) & " ADD COLUMN " & ColDef(st.GetRange(p(0), p(1) - p(0) + 1), False, False))
            Next
        ElseIf st(0).Kw("TRUNCATE") Then
            Exec0("DELETE FROM " & Emit({st(2)}))
        Else
            st.RemoveAll(Function(x) x.Kw("CLUSTERED", "NONCLUSTERED"))
            If st.Any(Function(x) x.Kw("INDEX")) Then
                Dim p = st.FindIndex(Function(x) x.IsOp("("))
                If p > 0 Then st.RemoveRange(Close(st, p) + 1, st.Count - Close(st, p) - 1)
            End If
            FixFuncs(st)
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

    Function LikeFn(p As Object, v As Object, esc As Object) As Object
        If IsNull(p) OrElse IsNull(v) Then Return Nothing
        Dim key = ToStr(p) & ChrW(1) & ToStr(esc), rx As Regex = Nothing
        If Not LikeCache.TryGetValue(key, rx) Then
            Dim ps = Fold(ToStr(p)), e = If(IsNull(esc), ChrW(0), ToStr(esc)(0)), sb As New StringBuilder("^")
            Dim i = 0
            While i < ps.Length
                Dim c = ps(i)
                If c = e AndAlso i + 1 < ps.Length Then
                    i += 1 : sb.Append(Regex.Escape(ps(i).ToString()))
                ElseIf c = "%"c Then
                    sb.Append(".*")
                ElseIf c = "_"c Then
                    sb.Append("."c)
                ElseIf c = "["c AndAlso ps.IndexOf("]"c, i + 1) > i Then
                    Dim j = ps.IndexOf("]"c, i + 1), body = ps.Substring(i + 1, j - i - 1)
                    sb.Append("["c).Append(If(body.StartsWith("^"), "^" & body.Substring(1).Replace("\", "\\"), body.Replace("\", "\\"))).Append("]"c)
                    i = j
                Else
                    sb.Append(Regex.Escape(c.ToString()))
                End If
                i += 1
            End While
            rx = New Regex(sb.Append("$").ToString(), RegexOptions.Singleline)
            LikeCache(key) = rx
        End If
        Return If(rx.IsMatch(Fold(ToStr(v))), 1L, 0L)
    End Function

    Public Function ToStr(v As Object) As String
        If IsNull(v) Then Return ""
        If TypeOf v Is String Then Return CStr(v)
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
        If TypeOf v Is Double Then Return CDbl(v).ToString(Inv)
        If TypeOf v Is DateTime Then Return CDate(v).ToString(DateFmt, Inv)
        Return Convert.ToString(v, Inv)
    End Function

    Public Function ToDec(v As Object) As Decimal
        If IsNull(v) Then Return 0
        If TypeOf v Is Long OrElse TypeOf v Is Integer Then Return CDec(v)
        If TypeOf v Is Double Then
            Dim d = CDbl(v)
            Return If(Double.IsNaN(d) OrElse Math.Abs(d) > 7.9E+28, 0D, CDec(d))
        End If
        If TypeOf v Is Boolean Then Return If(CBool(v), 1D, 0D)
        Dim s = ToStr(v).Trim(), r As Decimal
        If Decimal.TryParse(s, NumberStyles.Float, Inv, r) Then Return r
        If Decimal.TryParse(s, NumberStyles.Float, CultureInfo.GetCultureInfo("tr-TR"), r) Then Return r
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
        "yyyyMMdd HH:mm", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "dd.MM.yyyy", "dd.MM.yyyy HH:mm:ss",
        "dd.MM.yyyy HH:mm", "yyyy/MM/dd", "yyyy.MM.dd"}

    Public Function ParseDate(s As String, ByRef d As DateTime) As Boolean
        Return DateTime.TryParseExact(s.Trim(), DateFormats, Inv, DateTimeStyles.None, d)
    End Function

    Public Function ToDate(v As Object, ByRef d As DateTime) As Boolean
        If IsNull(v) Then Return False
        If TypeOf v Is DateTime Then d = CDate(v) : Return True
        If TypeOf v Is Long Then Return ParseDate(CLng(v).ToString(Inv), d)
        Return ParseDate(ToStr(v), d)
    End Function

    Function Part(p As String) As String
        Select Case p.ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "y"
            Case "quarter", "qq", "q" : Return "q"
            Case "month", "mm", "m" : Return "m"
            Case "week", "wk", "ww" : Return "w"
            Case "hour", "hh" : Return "h"
            Case "minute", "mi", "n" : Return "n"
            Case "second", "ss", "s" : Return "s"
            Case "millisecond", "ms" : Return "ms"
            Case "weekday", "dw" : Return "dw"
        End Select
        Return "d"
    End Function

    Function DateAdd(p As String, n As Decimal, d As DateTime) As DateTime
        Dim i = CInt(Math.Truncate(n))
        Select Case Part(p)
            Case "y" : Return d.AddYears(i)
            Case "q" : Return d.AddMonths(3 * i)
            Case "m" : Return d.AddMonths(i)
            Case "w" : Return d.AddDays(7 * i)
            Case "h" : Return d.AddHours(i)
            Case "n" : Return d.AddMinutes(i)
            Case "s" : Return d.AddSeconds(i)
            Case "ms" : Return d.AddMilliseconds(i)
        End Select
        Return d.AddDays(i)
    End Function

    Function DateDiff(p As String, a As DateTime, b As DateTime) As Long
        Select Case Part(p)
            Case "y" : Return b.Year - a.Year
            Case "q" : Return (b.Year - a.Year) * 4 + (b.Month - 1) \ 3 - (a.Month - 1) \ 3
            Case "m" : Return (b.Year - a.Year) * 12 + b.Month - a.Month
            Case "w" : Return CLng(Math.Floor((b.Date.AddDays(-CInt(b.DayOfWeek)) - a.Date.AddDays(-CInt(a.DayOfWeek))).TotalDays / 7))
            Case "h" : Return CLng(Math.Floor(b.Subtract(b.TimeOfDay).AddHours(b.Hour).Subtract(a.Subtract(a.TimeOfDay).AddHours(a.Hour)).TotalHours))
            Case "n" : Return CLng(Math.Floor((b.AddSeconds(-b.Second).AddMilliseconds(-b.Millisecond) - a.AddSeconds(-a.Second).AddMilliseconds(-a.Millisecond)).TotalMinutes))
            Case "s" : Return CLng(Math.Floor((b.AddMilliseconds(-b.Millisecond) - a.AddMilliseconds(-a.Millisecond)).TotalSeconds))
            Case "ms" : Return CLng((b - a).TotalMilliseconds)
        End Select
        Return CLng((b.Date - a.Date).TotalDays)
    End Function

    Function DatePart(p As String, v As Object) As Object
        Dim d As DateTime
        If Not ToDate(v, d) Then Return Nothing
        Select Case Part(p)
            Case "y" : Return CLng(d.Year)
            Case "q" : Return CLng((d.Month + 2) \ 3)
            Case "m" : Return CLng(d.Month)
            Case "w" : Return CLng(CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstDay, DayOfWeek.Sunday))
            Case "h" : Return CLng(d.Hour)
            Case "n" : Return CLng(d.Minute)
            Case "s" : Return CLng(d.Second)
            Case "ms" : Return CLng(d.Millisecond)
            Case "dw" : Return CLng(d.DayOfWeek) + 1
        End Select
        Return CLng(d.Day)
    End Function

    ''' <summary>CAST / CONVERT to a T-SQL type, giving the SQLite value that type is stored as.</summary>
    Public Function Conv(v As Object, tyText As String, Optional style As Object = Nothing) As Object
        If IsNull(v) Then Return DBNull.Value
        Dim raw = tyText.ToLowerInvariant().Replace(" ", ""), nt = NormType(raw)
        Select Case True
            Case nt = "bit"
                Dim s = ToStr(v).Trim()
                If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return 1L
                If s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return 0L
                Return If(ToDec(v) <> 0, 1L, 0L)
            Case nt.EndsWith("int") : Return CLng(Math.Truncate(ToDec(v)))
            Case nt.StartsWith("decimal")
                Return CDbl(Math.Round(ToDec(v), CInt(nt.Split(","c)(1).TrimEnd(")"c)), MidpointRounding.AwayFromZero))
            Case nt = "float" : Return ToDbl(v)
            Case nt = "datetime"
                Dim d As DateTime
                If Not ToDate(v, d) Then Throw New SqlError("Conversion failed when converting date and/or time from character string.", 241)
                Return If(raw = "date", d.Date, d).ToString(DateFmt, Inv)
            Case nt = "varbinary" : Return ToBytes(v)
            Case nt = "nvarchar"
                Dim s = ToStr(v), d As DateTime
                If Not IsNull(style) AndAlso TypeOf v Is String AndAlso ToDate(v, d) Then
                    Dim fmt = "yyyy-MM-dd HH:mm:ss.fff"
                    Select Case CInt(ToDec(style))
                        Case 104 : fmt = "dd.MM.yyyy"
                        Case 103 : fmt = "dd/MM/yyyy"
                        Case 102 : fmt = "yyyy.MM.dd"
                        Case 112 : fmt = "yyyyMMdd"
                        Case 23 : fmt = "yyyy-MM-dd"
                        Case 108 : fmt = "HH:mm:ss"
                        Case 20, 120 : fmt = "yyyy-MM-dd HH:mm:ss"
                    End Select
                    s = d.ToString(fmt, Inv)
                End If
                Dim m = Regex.Match(raw, "\((\d+)\)")
                If m.Success AndAlso s.Length > CInt(m.Groups(1).Value) Then s = s.Substring(0, CInt(m.Groups(1).Value))
                Return s
        End Select
        Return v
    End Function
End Module
