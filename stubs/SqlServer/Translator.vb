' Stand-in for Microsoft SQL Server: reads T-SQL and rewrites it for SQLite.
Public Enum TK
    Id
    QId
    Str
    Num
    Par
    Op
    Blob
    Raw
End Enum

Public Class Tok
    Public K As TK
    Public T As String
    Public Sub New(k As TK, t As String)
        Me.K = k : Me.T = t
    End Sub
    Public Function Kw(ParamArray w As String()) As Boolean
        Return K = TK.Id AndAlso w.Any(Function(x) String.Equals(x, T, StringComparison.OrdinalIgnoreCase))
    End Function
    Public Function IsOp(s As String) As Boolean
        Return K = TK.Op AndAlso T = s
    End Function
    Public Function U() As String
        Return T.ToUpperInvariant()
    End Function
    ''' <summary>+1 for "(" and CASE, -1 for ")" and END.</summary>
    Public Function Dp() As Integer
        Return If(IsOp("(") OrElse Kw("CASE"), 1, If(IsOp(")") OrElse Kw("END"), -1, 0))
    End Function
    ''' <summary>A table, column or alias name (not a keyword).</summary>
    Public Function IsName() As Boolean
        Return K = TK.QId OrElse (K = TK.Id AndAlso Not Sql.Keywords.Contains(T))
    End Function
End Class

''' <summary>One expression of a select list.</summary>
Public Class Item
    Public A, B As Integer
    Public Name, Type As String
    Public Star As Boolean
End Class

Public Module Sql
    Public ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "IN", "IS", "NULL", "AS", "ON", "JOIN", "LEFT", "RIGHT", "INNER",
        "OUTER", "CROSS", "FULL", "GROUP", "ORDER", "BY", "HAVING", "ALL", "DISTINCT", "TOP", "CASE", "WHEN",
        "THEN", "ELSE", "END", "BETWEEN", "LIKE", "EXISTS", "INTO", "VALUES", "SET", "UPDATE", "DELETE", "INSERT", "DESC",
        "ASC", "WITH", "LIMIT"}
    ''' <summary>Declared type of each column name (normalised), over all tables.</summary>
    Public ReadOnly Cols As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Function Tokenize(s As String) As List(Of Tok)
        Dim r As New List(Of Tok), i = 0, n = s.Length
        While i < n
            Dim c = s(i), nx = If(i + 1 < n, s(i + 1), ChrW(0))
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso nx = "-"c Then
                While i < n AndAlso s(i) <> ChrW(10) : i += 1 : End While
            ElseIf c = "/"c AndAlso nx = "*"c Then
                Dim e = s.IndexOf("*/", i + 2)
                i = If(e < 0, n, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso nx = "'"c) OrElse c = "["c OrElse c = """"c Then
                If c = "N"c OrElse c = "n"c Then i += 1 : c = "'"c
                Dim q = If(c = "["c, "]"c, c), sb As New StringBuilder
                i += 1
                While i < n
                    If s(i) = q Then
                        If i + 1 < n AndAlso s(i + 1) = q Then
                            sb.Append(q) : i += 2 : Continue While
                        End If
                        Exit While
                    End If
                    sb.Append(s(i)) : i += 1
                End While
                ' An unclosed string or bracketed name takes the rest of the text in this stub,
                ' while SQL Server rejects it with an unclosed quotation mark error.
                i += 1
                r.Add(New Tok(If(c = "'"c, TK.Str, TK.QId), sb.ToString()))
            ElseIf c = "@"c Then
                Dim j = i + 1
                While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_@#$".Contains(s(j))) : j += 1 : End While
                r.Add(New Tok(TK.Par, s.Substring(i, j - i).ToUpperInvariant())) : i = j
            ElseIf c = "0"c AndAlso (nx = "x"c OrElse nx = "X"c) Then
                Dim j = i + 2
                While j < n AndAlso Uri.IsHexDigit(s(j)) : j += 1 : End While
                r.Add(New Tok(TK.Blob, s.Substring(i + 2, j - i - 2))) : i = j
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(nx)) Then
                Dim j = i
                ' Only digits and dots are read, so an exponent literal such as 1E5 splits into a
                ' number and a name here, while SQL Server reads it as one float constant.
                While j < n AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                r.Add(New Tok(TK.Num, s.Substring(i, j - i))) : i = j
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim j = i
                While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_#$".Contains(s(j))) : j += 1 : End While
                r.Add(New Tok(TK.Id, s.Substring(i, j - i))) : i = j
            Else
                Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                If {"<>", "!=", ">=", "<=", "||", "!<", "!>"}.Contains(two) Then
                    r.Add(New Tok(TK.Op, two)) : i += 2
                Else
                    r.Add(New Tok(TK.Op, c.ToString())) : i += 1
                End If
            End If
        End While
        Return r
    End Function

    Public Function Emit(ts As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder
        For Each t In ts
            If sb.Length > 0 Then sb.Append(" "c)
            Select Case t.K
                Case TK.Str : sb.Append("'").Append(t.T.Replace("'", "''")).Append("'")
                Case TK.QId : sb.Append("""").Append(t.T.Replace("""", """""")).Append("""")
                Case TK.Blob : sb.Append("X'").Append(If(t.T.Length Mod 2 = 1, "0", "")).Append(t.T).Append("'")
                Case Else : sb.Append(t.T)
            End Select
        Next
        Return sb.ToString()
    End Function

    Function Nx(ts As List(Of Tok), i As Integer, op As String) As Boolean
        Return i < ts.Count AndAlso ts(i).IsOp(op)
    End Function

    ''' <summary>Index of the ")" or END that closes the "(" or CASE at i.</summary>
    Public Function Close(ts As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For j = i To ts.Count - 1
            d += ts(j).Dp
            If d = 0 Then Return j
        Next
        Return ts.Count - 1
    End Function

    Function Open(ts As List(Of Tok), j As Integer) As Integer
        Dim d = 0
        For i = j To 0 Step -1
            d -= ts(i).Dp
            If d = 0 Then Return i
        Next
        Return 0
    End Function

    ''' <summary>Ranges [a, b] between the commas at the outer level of a..b.</summary>
    Public Function Parts(ts As List(Of Tok), a As Integer, b As Integer) As List(Of Integer())
        Dim r As New List(Of Integer()), s = a, d = 0
        For j = a To b
            Dim t = ts(j)
            d += t.Dp
            If d = 0 AndAlso t.IsOp(",") Then r.Add({s, j - 1}) : s = j + 1
        Next
        If s <= b Then r.Add({s, b})
        Return r
    End Function

    ''' <summary>Drops database and schema qualifiers (one database here) and NOLOCK hints.</summary>
    Public Sub Clean(ts As List(Of Tok))
        Dim i = 0
        While i < ts.Count
            Dim t = ts(i), nm = t.K = TK.Id OrElse t.K = TK.QId
            If nm AndAlso Nx(ts, i + 1, ".") AndAlso Nx(ts, i + 2, ".") Then
                ts.RemoveRange(i, 3) : Continue While
            End If
            If nm AndAlso Nx(ts, i + 1, ".") AndAlso i + 3 < ts.Count AndAlso ts(i + 2).U = "DBO" AndAlso Nx(ts, i + 3, ".") Then
                ts.RemoveRange(i, 2) : Continue While
            End If
            If nm AndAlso t.U = "DBO" AndAlso Nx(ts, i + 1, ".") AndAlso (i = 0 OrElse Not ts(i - 1).IsOp(".")) Then
                ts.RemoveRange(i, 2) : Continue While
            End If
            If t.Kw("WITH") AndAlso Nx(ts, i + 1, "(") AndAlso i + 2 < ts.Count AndAlso ts(i + 2).Kw("NOLOCK") Then
                ts.RemoveRange(i, Close(ts, i + 1) - i + 1) : Continue While
            End If
            If t.IsOp("(") AndAlso i > 0 AndAlso Nx(ts, i + 2, ")") AndAlso ts(i + 1).Kw("NOLOCK") AndAlso ts(i - 1).IsName Then
                ts.RemoveRange(i, 3) : Continue While
            End If
            i += 1
        End While
    End Sub

    ''' <summary>Splits a batch at ";" and where a new statement starts without one.</summary>
    Public Function SplitStatements(ts As List(Of Tok)) As List(Of List(Of Tok))
        Dim res As New List(Of List(Of Tok)), cur As New List(Of Tok), d = 0
        For Each t In ts
            If t.IsOp("(") Then d += 1
            If t.IsOp(")") Then d -= 1
            If d = 0 AndAlso t.IsOp(";") Then
                If cur.Count > 0 Then res.Add(cur)
                cur = New List(Of Tok) : Continue For
            End If
            If d = 0 AndAlso cur.Count > 0 AndAlso t.K = TK.Id AndAlso Starts(t, cur) Then
                res.Add(cur) : cur = New List(Of Tok)
            End If
            cur.Add(t)
        Next
        If cur.Count > 0 Then res.Add(cur)
        Return res
    End Function

    Function Starts(t As Tok, cur As List(Of Tok)) As Boolean
        Dim first = cur(0), prev = cur(cur.Count - 1)
        Select Case t.U
            Case "SELECT"
                If first.Kw("WITH") Then Return False
                Return Not (first.Kw("INSERT") AndAlso Not cur.Any(Function(x) x.Kw("VALUES", "SELECT")))
            Case "INSERT", "UPDATE", "DELETE"
                Return Not prev.Kw("ON")
            Case "SET"
                If first.Kw("UPDATE") AndAlso Not cur.Any(Function(x) x.Kw("SET")) Then Return False
                Return Not prev.Kw("DELETE", "UPDATE")
            Case "DECLARE", "CREATE", "EXEC", "EXECUTE", "BEGIN", "COMMIT", "ROLLBACK"
                Return True
        End Select
        Return False
    End Function

    ' ---- static types: int, bigint, smallint, tinyint, bit, decimal(p,s), float, datetime, nvarchar, varbinary

    Public Function NormType(s As String) As String
        s = s.ToLowerInvariant().Replace(" ", "").Replace("""", "").Replace("[", "").Replace("]", "")
        Dim nm = s, args = ""
        If s.Contains("("c) Then nm = s.Substring(0, s.IndexOf("("c)) : args = s.Substring(s.IndexOf("("c) + 1).TrimEnd(")"c)
        If nm.Length > 4 AndAlso nm.EndsWith("real") Then nm = nm.Substring(0, nm.Length - 4)
        Select Case nm
            Case "int", "integer" : Return "int"
            Case "bigint", "smallint", "tinyint", "bit", "float" : Return nm
            Case "real", "double" : Return "float"
            Case "decimal", "numeric", "dec"
                Dim a = args.Split(","c)
                Return "decimal(" & If(args = "", "18", a(0)) & "," & If(a.Length > 1, a(1), "0") & ")"
            Case "money", "smallmoney" : Return "decimal(19,4)"
            ' Here datetimeoffset becomes datetime and time becomes nvarchar, so the offset and
            ' the separate time type that SQL Server keeps are lost.
            Case "datetime", "datetime2", "smalldatetime", "date", "datetimeoffset" : Return "datetime"
            Case "char", "varchar", "nchar", "nvarchar", "text", "ntext", "sysname", "uniqueidentifier", "xml", "time"
                Return "nvarchar"
            Case "binary", "varbinary", "image", "timestamp", "rowversion" : Return "varbinary"
        End Select
        Return ""
    End Function

    Function PType(pt As Dictionary(Of String, String), n As String) As String
        Dim r As String = Nothing
        Return If(pt IsNot Nothing AndAlso pt.TryGetValue(n, r), r, "")
    End Function

    Function IsEnd(t As Tok) As Boolean
        Return t.IsName OrElse t.K = TK.Str OrElse t.K = TK.Num OrElse t.K = TK.Par OrElse t.K = TK.Blob OrElse t.K = TK.Raw OrElse t.IsOp(")") OrElse t.Kw("END")
    End Function

    Function IsCmp(t As Tok) As Boolean
        Return t.K = TK.Op AndAlso {"=", "<>", "!=", "<", ">", "<=", ">=", "!<", "!>"}.Contains(t.T)
    End Function

    Function OperandEnd(ts As List(Of Tok), i As Integer) As Integer
        If i >= ts.Count Then Return ts.Count - 1
        Dim t = ts(i)
        If (t.IsOp("-") OrElse t.IsOp("+")) AndAlso i + 1 < ts.Count Then Return OperandEnd(ts, i + 1)
        If t.IsOp("(") OrElse t.Kw("CASE") Then Return Close(ts, i)
        If t.K = TK.Id AndAlso Nx(ts, i + 1, "(") Then Return Close(ts, i + 1)
        While i + 2 < ts.Count AndAlso ts(i + 1).IsOp(".") : i += 2 : End While
        Return i
    End Function

    Function OperandStart(ts As List(Of Tok), j As Integer) As Integer
        If j < 0 Then Return 0
        Dim t = ts(j)
        If t.IsOp(")") OrElse t.Kw("END") Then
            Dim o = Open(ts, j)
            If t.IsOp(")") AndAlso o > 0 AndAlso ts(o - 1).K = TK.Id AndAlso (Not Keywords.Contains(ts(o - 1).T) OrElse ts(o - 1).Kw("LEFT", "RIGHT")) Then o -= 1
            Return o
        End If
        While j >= 2 AndAlso ts(j - 1).IsOp(".") : j -= 2 : End While
        Return j
    End Function

    ''' <summary>The SQL Server type of the expression a..b as far as the text tells it, else "".</summary>
    Public Function Ty(ts As List(Of Tok), a As Integer, b As Integer, pt As Dictionary(Of String, String)) As String
        If a < 0 OrElse a > b OrElse b >= ts.Count Then Return ""
        If ts(a).IsOp("(") AndAlso Close(ts, a) = b Then
            If ts(a + 1).Kw("SELECT") Then
                Dim its = Items(ts, a + 1, pt)
                Return If(its.Count > 0 AndAlso Not its(0).Star, its(0).Type, "")
            End If
            Return Ty(ts, a + 1, b - 1, pt)
        End If
        Dim d = 0, s = a, ops As New List(Of String), tys As New List(Of String)
        For j = a To b
            Dim t = ts(j)
            d += t.Dp
            If d = 0 AndAlso j > s AndAlso t.K = TK.Op AndAlso {"+", "-", "*", "/", "%", "||"}.Contains(t.T) AndAlso IsEnd(ts(j - 1)) Then
                tys.Add(Ty(ts, s, j - 1, pt)) : ops.Add(t.T) : s = j + 1
            End If
        Next
        If ops.Count > 0 Then
            tys.Add(Ty(ts, s, b, pt))
            ' A "+" with any nvarchar side counts as text here, whereas SQL Server follows data
            ' type precedence, so a string plus an int is converted to int rather than joined.
            If ops.Contains("||") OrElse (ops.Contains("+") AndAlso tys.Contains("nvarchar")) Then Return "nvarchar"
            If tys.Contains("datetime") Then Return "datetime"
            If tys.Contains("float") Then Return "float"
            If tys.Any(Function(x) x.StartsWith("decimal")) Then Return "decimal"
            If tys.All(Function(x) x.EndsWith("int") OrElse x = "bit") Then Return If(tys.Contains("bigint"), "bigint", "int")
            Return ""
        End If
        Dim f = ts(a)
        Select Case f.K
            Case TK.Str : Return "nvarchar"
            ' Every whole-number literal counts as int here, while SQL Server gives constants
            ' beyond the int range a decimal type; a literal with a point gets no precision or
            ' scale here, unlike SQL Server.
            Case TK.Num : Return If(f.T.Contains("."c), "decimal", "int")
            Case TK.Blob : Return "varbinary"
            Case TK.Par : Return If(f.T = "@@IDENTITY", "decimal(38,0)", PType(pt, f.T))
            Case TK.Raw : Return ""
        End Select
        If (f.IsOp("-") OrElse f.IsOp("+")) Then Return Ty(ts, a + 1, b, pt)
        If f.K = TK.Id AndAlso Nx(ts, a + 1, "(") Then
            Dim c = Close(ts, a + 1), args = Parts(ts, a + 2, c - 1)
            Select Case f.U
                Case "CAST"
                    Dim d2 = 0
                    For j = a + 2 To c - 1
                        d2 += ts(j).Dp
                        If d2 = 0 AndAlso ts(j).Kw("AS") Then Return NormType(String.Concat(ts.GetRange(j + 1, c - j - 1).Select(Function(x) x.T)))
                    Next
                ' ISNULL takes the first argument type that can be worked out in this stub,
                ' whereas SQL Server types ISNULL by its first argument even when a later one
                ' differs.
                Case "ISNULL", "MAX"
                    For Each p In args
                        Dim x = Ty(ts, p(0), p(1), pt)
                        If x <> "" Then Return x
                    Next
                Case "COUNT" : Return "int"
                Case "SCOPE_IDENTITY" : Return "decimal(38,0)"
            End Select
            Return ""
        End If
        If f.K = TK.Id AndAlso Keywords.Contains(f.T) Then Return ""
        If (f.K = TK.Id OrElse f.K = TK.QId) AndAlso (b = a OrElse (b = a + 2 AndAlso ts(a + 1).IsOp("."))) Then
            Dim x As String = Nothing
            Return If(Cols.TryGetValue(ts(b).T, x), x, "")
        End If
        Return ""
    End Function

    ''' <summary>The select list of the SELECT at s: ranges, names, "@v =" targets and static types.</summary>
    Public Function Items(ts As List(Of Tok), s As Integer, pt As Dictionary(Of String, String)) As List(Of Item)
        Dim r As New List(Of Item), i = s + 1
        If i < ts.Count AndAlso ts(i).Kw("DISTINCT", "ALL") Then i += 1
        If i + 1 < ts.Count AndAlso ts(i).Kw("TOP") Then
            i += 1
            If ts(i).IsOp("(") Then i = Close(ts, i)
            i += 1
        End If
        Dim e = i, d = 0
        While e < ts.Count
            Dim t = ts(e)
            If d + t.Dp < 0 Then Exit While
            d += t.Dp
            If d = 0 AndAlso (t.Kw("FROM", "WHERE", "GROUP", "ORDER", "HAVING", "INTO", "LIMIT") OrElse t.IsOp(";")) Then Exit While
            e += 1
        End While
        For Each p In Parts(ts, i, e - 1)
            Dim it As New Item With {.A = p(0), .B = p(1)}
            r.Add(it)
            If ts(it.B).IsOp("*") Then it.Star = True : Continue For
            If it.B > it.A AndAlso (ts(it.B).IsName OrElse ts(it.B).K = TK.Str) Then
                Dim pv = ts(it.B - 1)
                If pv.Kw("AS") Then
                    it.Name = ts(it.B).T : it.B -= 2
                ElseIf pv.IsName OrElse pv.K = TK.Num OrElse pv.K = TK.Str OrElse pv.K = TK.Par OrElse pv.IsOp(")") OrElse pv.Kw("END") Then
                    it.Name = ts(it.B).T : it.B -= 1
                End If
            End If
            If it.Name Is Nothing AndAlso ts(it.B).IsName AndAlso (it.A = it.B OrElse (it.B = it.A + 2 AndAlso ts(it.A + 1).IsOp("."))) Then it.Name = ts(it.B).T
            it.Type = Ty(ts, it.A, it.B, pt)
        Next
        Return r
    End Function

    ''' <summary>"+" between strings becomes "||"; date text compared with a date becomes a stored date.</summary>
    Public Sub FixOps(ts As List(Of Tok), pt As Dictionary(Of String, String))
        For i = 1 To ts.Count - 2
            If ts(i).IsOp("+") AndAlso IsEnd(ts(i - 1)) Then
                If Ty(ts, OperandStart(ts, i - 1), i - 1, pt) = "nvarchar" OrElse Ty(ts, i + 1, OperandEnd(ts, i + 1), pt) = "nvarchar" Then ts(i) = New Tok(TK.Op, "||")
            End If
        Next
        For i = 0 To ts.Count - 1
            Dim t = ts(i), dt As DateTime
            If Not ((t.K = TK.Str AndAlso Db.ParseDate(t.T, dt)) OrElse (t.K = TK.Par AndAlso Not t.T.StartsWith("@@") AndAlso PType(pt, t.T) <> "datetime")) Then Continue For
            Dim other = "", j = i - 1
            If j >= 3 AndAlso ts(j).Kw("AND") AndAlso ts(j - 2).Kw("BETWEEN") Then j -= 2
            If j > 0 AndAlso (IsCmp(ts(j)) OrElse ts(j).Kw("BETWEEN")) Then other = Ty(ts, OperandStart(ts, j - 1), j - 1, pt)
            If other = "" AndAlso i + 2 < ts.Count AndAlso IsCmp(ts(i + 1)) Then other = Ty(ts, i + 2, OperandEnd(ts, i + 2), pt)
            If other = "datetime" Then
                If t.K = TK.Str Then t.T = dt.ToString(Db.DateFmt, CultureInfo.InvariantCulture) Else ts(i) = New Tok(TK.Raw, "TDT(" & t.T & ")")
            End If
        Next
    End Sub

    ''' <summary>SELECT TOP n ... becomes SELECT ... LIMIT n, also in sub-queries.</summary>
    Public Sub FixTop(ts As List(Of Tok))
        Dim i = -1
        While i + 1 < ts.Count
            i += 1
            If Not ts(i).Kw("SELECT") Then Continue While
            Dim k = i + 1
            If k < ts.Count AndAlso ts(k).Kw("DISTINCT", "ALL") Then k += 1
            If k + 1 >= ts.Count OrElse Not ts(k).Kw("TOP") Then Continue While
            Dim e = k + 1
            ' Only the count moves into LIMIT, so a PERCENT or WITH TIES that SQL Server accepts
            ' after TOP n stays in the select list unconverted.
            If ts(e).IsOp("(") Then e = Close(ts, e)
            Dim lim = ts.GetRange(k + 1, e - k), j = i + 1, d = 0
            ts.RemoveRange(k, e - k + 1)
            While j < ts.Count AndAlso d + ts(j).Dp >= 0
                d += ts(j).Dp : j += 1
            End While
            ts.Insert(j, New Tok(TK.Id, "LIMIT")) : ts.InsertRange(j + 1, lim)
        End While
    End Sub

    ''' <summary>T-SQL functions and variables that SQLite names otherwise.</summary>
    Public Sub FixFuncs(ts As List(Of Tok))
        Dim i = -1
        While i + 1 < ts.Count
            i += 1
            Dim t = ts(i)
            If t.K = TK.Par AndAlso t.T = "@@IDENTITY" Then ts(i) = New Tok(TK.Raw, "SCOPE_IDENTITY()")
            If t.K <> TK.Id OrElse Not Nx(ts, i + 1, "(") Then Continue While
            Dim c = Close(ts, i + 1)
            Select Case t.U
                Case "ISNULL" : t.T = "IFNULL"
                Case "CAST"
                    Dim d = 0
                    For j = i + 2 To c - 1
                        d += ts(j).Dp
                        If d = 0 AndAlso ts(j).Kw("AS") Then
                            Dim tyText = String.Concat(ts.GetRange(j + 1, c - j - 1).Select(Function(x) x.T))
                            ts.RemoveRange(j, c - j)
                            ts.InsertRange(j, {New Tok(TK.Op, ","), New Tok(TK.Str, tyText)})
                            t.T = "TCAST"
                            Exit For
                        End If
                    Next
            End Select
        End While
    End Sub

    ''' <summary>CREATE TABLE for SQLite, plus triggers that keep its datetime columns in one text form.</summary>
    Public Function CreateTable(ts As List(Of Tok), trig As List(Of String)) As String
        ts.RemoveAll(Function(x) x.Kw("CLUSTERED", "NONCLUSTERED", "ROWGUIDCOL"))
        Dim p = ts.FindIndex(Function(x) x.IsOp("(")), c = Close(ts, p)
        Dim tn = Emit({ts(p - 1)}), defs = Parts(ts, p + 1, c - 1)
        Dim hasId = ts.Any(Function(x) x.Kw("IDENTITY"))
        Dim outp As New List(Of String), dates As New List(Of String)
        For Each d In defs
            Dim dt = ts.GetRange(d(0), d(1) - d(0) + 1)
            If dt(0).Kw("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK") Then
                Dim k = dt.FindIndex(Function(x) x.Kw("PRIMARY"))
                If hasId AndAlso k >= 0 Then dt(k) = New Tok(TK.Id, "UNIQUE") : dt.RemoveAt(k + 1)
                FixFuncs(dt) : outp.Add(Emit(dt)) : Continue For
            End If
            ' column: name type [options]; text columns compare case-insensitively (TRCI)
            Dim e = 1
            While e < dt.Count AndAlso Not dt(e).Kw("IDENTITY", "NOT", "NULL", "DEFAULT", "CONSTRAINT", "PRIMARY", "UNIQUE", "COLLATE", "CHECK", "REFERENCES")
                e += 1
            End While
            Dim tyText = Regex.Replace(String.Concat(dt.GetRange(1, e - 1).Select(Function(x) x.T)), "\(\s*max\s*\)", "(2147483647)", RegexOptions.IgnoreCase)
            Dim name = Emit({dt(0)}), nt = NormType(tyText), rest = dt.GetRange(e, dt.Count - e)
            ' The seed and increment of IDENTITY(seed, increment), which SQL Server honours, are
            ' dropped. The column becomes a SQLite autoincrement key, and a separate primary key
            ' in the same table is turned into UNIQUE, unlike SQL Server.
            If dt.Any(Function(x) x.Kw("IDENTITY")) Then outp.Add(name & " INTEGER PRIMARY KEY AUTOINCREMENT") : Continue For
            Dim ci = rest.FindIndex(Function(x) x.Kw("COLLATE"))
            If ci >= 0 Then rest.RemoveRange(ci, 2)
            Dim di = rest.FindIndex(Function(x) x.Kw("DEFAULT"))
            If di >= 0 AndAlso di + 1 < rest.Count Then
                Dim de = If(rest(di + 1).IsOp("("), Close(rest, di + 1), OperandEnd(rest, di + 1))
                rest.Insert(de + 1, New Tok(TK.Op, ")")) : rest.Insert(di + 1, New Tok(TK.Op, "("))
            End If
            Dim pk = rest.FindIndex(Function(x) x.Kw("PRIMARY"))
            If hasId AndAlso pk >= 0 Then rest(pk) = New Tok(TK.Id, "UNIQUE") : rest.RemoveAt(pk + 1)
            FixFuncs(rest)
            ' "real" in the type name gives the column REAL affinity, so 5 / 100 stays 0.05 as in SQL Server
            If nt.StartsWith("decimal") Then tyText = Regex.Replace(tyText, "^(\w+)", "$1 real")
            If nt = "datetime" Then dates.Add(name)
            outp.Add(name & " " & tyText & " " & Emit(rest) & If(nt = "nvarchar", " COLLATE TRCI", ""))
        Next
        If dates.Count > 0 Then
            Dim sets = String.Join(", ", dates.Select(Function(x) x & " = TDT(" & x & ")"))
            Dim nm = ts(p - 1).T
            trig.Add($"CREATE TRIGGER ""tdt_{nm}_i"" AFTER INSERT ON {tn} BEGIN UPDATE {tn} SET {sets} WHERE rowid = NEW.rowid; END")
            trig.Add($"CREATE TRIGGER ""tdt_{nm}_u"" AFTER UPDATE OF {String.Join(", ", dates)} ON {tn} BEGIN UPDATE {tn} SET {sets} WHERE rowid = NEW.rowid; END")
        End If
        Return "CREATE TABLE " & tn & " (" & String.Join(", ", outp) & ")"
    End Function
End Module
