' T-SQL text: tokens, statement splitting, and the rewrites into SQLite's dialect.

Public Enum TK
    Word
    Str
    Ident
    Num
    Sym
    Param
End Enum

Public Class Tok
    Public K As TK, T As String
    Sub New(k As TK, t As String)
        Me.K = k : Me.T = t
    End Sub
    Function W(ParamArray ws As String()) As Boolean
        Return K = TK.Word AndAlso ws.Any(Function(x) String.Equals(x, T, StringComparison.OrdinalIgnoreCase))
    End Function
    Function S(x As String) As Boolean
        Return K = TK.Sym AndAlso T = x
    End Function
    ReadOnly Property U As String
        Get
            Return If(K = TK.Word, T.ToUpperInvariant(), "")
        End Get
    End Property
End Class

Public Class PDef
    Public Name As String, Key As String, Type As SqlType, HasDef As Boolean, Def As Object
End Class

Public Class Proc
    Public Name As String, Pars As New List(Of PDef), Body As List(Of List(Of Tok))
End Class

Public Module Sql
    ReadOnly LexRx As New Regex("\s+|--[^\n]*|/\*[\s\S]*?(?:\*/|$)|[Nn]?'(?:[^']|'')*'?|\[[^\]]*\]?|""[^""]*""?|\.?\d[\w.]*|[\w@#][\w@#$]*|[<>!]=|<>|\|\||[\s\S]")

    ' Tokens without whitespace or comments; string tokens keep their quotes (an N prefix is dropped),
    ' [bracketed] and "quoted" names become Ident tokens holding the bare name.
    Function Lex(s As String) As List(Of Tok)
        Dim r As New List(Of Tok)
        For Each m As Match In LexRx.Matches(s)
            Dim v = m.Value, c = v(0)
            If Char.IsWhiteSpace(c) OrElse v.StartsWith("--") OrElse v.StartsWith("/*") Then Continue For
            If c = "'"c OrElse (v.Length > 1 AndAlso v(1) = "'"c AndAlso (c = "N"c OrElse c = "n"c)) Then
                r.Add(New Tok(TK.Str, v.Substring(If(c = "'"c, 0, 1))))
            ElseIf c = "["c OrElse c = """"c Then
                r.Add(New Tok(TK.Ident, v.Substring(1).TrimEnd("]"c, """"c)))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso v.Length > 1) Then
                r.Add(New Tok(TK.Num, v))
            ElseIf Char.IsLetter(c) OrElse "_@#".Contains(c) Then
                r.Add(New Tok(If(c = "@"c, TK.Param, TK.Word), v))
            Else
                r.Add(New Tok(TK.Sym, v))
            End If
        Next
        Return r
    End Function

    Function Q(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function

    Function Unq(lit As String) As String
        Return If(lit.Length >= 2, lit.Substring(1, lit.Length - 2), "").Replace("''", "'")
    End Function

    ' Index of the ")" matching the "(" at i, or b when there is none.
    Function Close(t As List(Of Tok), i As Integer, b As Integer) As Integer
        Dim d = 0
        For j = i To b - 1
            If t(j).S("(") Then d += 1
            If t(j).S(")") Then d -= 1 : If d = 0 Then Return j
        Next
        Return b
    End Function

    ' Ranges [start, end) of the comma-separated parts of t(a..b-1) at the top level.
    Function Args(t As List(Of Tok), a As Integer, b As Integer) As List(Of (Integer, Integer))
        Dim r As New List(Of (Integer, Integer)), d = 0, st = a
        For j = a To b - 1
            If t(j).S("(") Then d += 1
            If t(j).S(")") Then d -= 1
            If d = 0 AndAlso t(j).S(",") Then r.Add((st, j)) : st = j + 1
        Next
        If b > st Then r.Add((st, b))
        Return r
    End Function

    Function Raw(t As List(Of Tok), a As Integer, b As Integer) As String
        Return String.Concat(Enumerable.Range(a, Math.Max(0, b - a)).Select(Function(j) t(j).T)).ToLowerInvariant()
    End Function

    Function LastAs(t As List(Of Tok), a As Integer, b As Integer) As Integer
        Dim d = 0, r = -1
        For j = a To b - 1
            If t(j).S("(") Then d += 1
            If t(j).S(")") Then d -= 1
            If d = 0 AndAlso t(j).W("AS") Then r = j
        Next
        If r < 0 Then Throw New SqlErr(102, "Incorrect syntax near 'CAST'.")
        Return r
    End Function

    ' Rewrites t(a..b-1) from T-SQL into SQLite's dialect.
    Function Rw(t As List(Of Tok), a As Integer, b As Integer) As String
        Dim o As New List(Of String), lim As String = Nothing, i = a
        While i < b
            Dim k = t(i), nx = If(i + 1 < b, t(i + 1), New Tok(TK.Sym, ""))
            Select Case k.K
                Case TK.Sym
                    If k.T = "(" Then
                        Dim m = Close(t, i, b)
                        o.Add("(" & Rw(t, i + 1, m) & ")") : i = m + 1 : Continue While
                    End If
                    o.Add(k.T)
                Case TK.Str, TK.Num : o.Add(k.T)
                Case TK.Param
                    Select Case k.T.ToUpperInvariant()
                        ' Both @@IDENTITY and SCOPE_IDENTITY() below become last_insert_rowid().
                        ' SQLite restores that value once a trigger ends, so @@IDENTITY here acts
                        ' like SCOPE_IDENTITY(). In SQL Server, @@IDENTITY also reports identity
                        ' values inserted by triggers.
                        Case "@@IDENTITY" : o.Add("last_insert_rowid()")
                        Case "@@ROWCOUNT" : o.Add("changes()")
                        Case "@@TRANCOUNT" : o.Add("__trancount()")
                        Case Else : o.Add(k.T.ToLowerInvariant())
                    End Select
                Case TK.Ident
                    ' Only a dbo prefix is dropped; any other schema prefix is passed on to SQLite
                    ' as it stands.
                    If k.T.ToLowerInvariant() = "dbo" AndAlso nx.S(".") Then i += 2 : Continue While
                    o.Add(Q(k.T))
                Case TK.Word
                    Dim u = k.U
                    If u = "DBO" AndAlso nx.S(".") Then i += 2 : Continue While
                    If nx.S("(") Then
                        Dim m = Close(t, i + 1, b), ar = Args(t, i + 2, m), s As String = Nothing
                        Dim rest = Function(f As Integer) String.Concat(ar.Skip(f).Select(Function(x) ", " & Rw(t, x.Item1, x.Item2)))
                        Select Case u
                            Case "CAST"
                                Dim p = LastAs(t, i + 2, m)
                                s = "__cv('" & Raw(t, p + 1, m) & "', " & Rw(t, i + 2, p) & ")"
                            Case "CONVERT" : s = "__cv('" & Raw(t, ar(0).Item1, ar(0).Item2) & "'" & rest(1) & ")"
                            Case "DATEADD", "DATEDIFF"
                                s = "__" & u.ToLowerInvariant() & "('" & Raw(t, ar(0).Item1, ar(0).Item2) & "'" & rest(1) & ")"
                            Case "SCOPE_IDENTITY" : s = "last_insert_rowid()"
                            Case "ISNULL" : s = "ifnull(" & rest(0).Substring(2) & ")"
                            Case "LEFT", "RIGHT" : s = "__" & u.ToLowerInvariant() & "(" & rest(0).Substring(2) & ")"
                        End Select
                        If s IsNot Nothing Then o.Add(s) : i = m + 1 : Continue While
                    End If
                    Select Case u
                        Case "SELECT"
                            o.Add(k.T) : i += 1
                            If i < b AndAlso t(i).W("DISTINCT", "ALL") Then o.Add(t(i).T) : i += 1
                            If i + 1 < b AndAlso t(i).W("TOP") Then
                                If t(i + 1).S("(") Then
                                    Dim m = Close(t, i + 1, b)
                                    lim = Rw(t, i + 2, m) : i = m + 1
                                Else
                                    lim = t(i + 1).T : i += 2
                                End If
                            End If
                            Continue While
                        Case "TRUNCATE"
                            ' TRUNCATE TABLE becomes DELETE FROM, which leaves SQLite's
                            ' AUTOINCREMENT counter where it was. SQL Server's TRUNCATE resets the
                            ' identity to its seed.
                            If i = a AndAlso nx.W("TABLE") Then o.Add("DELETE FROM") : i += 2 : Continue While
                        Case "DELETE"
                            If i = a AndAlso Not nx.W("FROM") Then o.Add("DELETE FROM") : i += 1 : Continue While
                        Case "WITH"
                            ' Locking hints such as NOLOCK are removed entirely, so none of the
                            ' locking or skipping behaviour SQL Server gives them takes place.
                            If nx.S("(") AndAlso i + 2 < b AndAlso t(i + 2).W("NOLOCK", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "READPAST") Then
                                i = Close(t, i + 1, b) + 1 : Continue While
                            End If
                        ' CLUSTERED and NONCLUSTERED are dropped, so a clustered key does not set
                        ' the physical row order as it does in SQL Server.
                        Case "CLUSTERED", "NONCLUSTERED" : i += 1 : Continue While
                        Case "CURRENT_TIMESTAMP" : o.Add("getdate()") : i += 1 : Continue While
                        Case "AS"
                            If nx.K = TK.Str Then o.Add("AS " & Q(Unq(nx.T))) : i += 2 : Continue While
                    End Select
                    o.Add(k.T)
            End Select
            i += 1
        End While
        If lim IsNot Nothing Then o.Add("LIMIT " & lim)
        Return String.Join(" ", o)
    End Function

    ' Result types of "CAST(...) AS alias" / "CONVERT(...) alias" items of the outer select list.
    Function Hints(t As List(Of Tok)) As Dictionary(Of String, String)
        Dim h As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim i = t.FindIndex(Function(x) x.W("SELECT")) + 1
        If i = 0 Then Return h
        If i < t.Count AndAlso t(i).W("DISTINCT", "ALL") Then i += 1
        If i + 1 < t.Count AndAlso t(i).W("TOP") Then i = If(t(i + 1).S("("), Close(t, i + 1, t.Count) + 1, i + 2)
        Dim e = i, d = 0
        While e < t.Count
            If t(e).S("(") Then d += 1
            If t(e).S(")") Then d -= 1
            If d <= 0 AndAlso t(e).W("FROM") Then Exit While
            e += 1
        End While
        For Each r In Args(t, i, e)
            Dim a = r.Item1, z = r.Item2
            If z - a >= 5 AndAlso t(a).W("CAST", "CONVERT") AndAlso t(a + 1).S("(") Then
                Dim m = Close(t, a + 1, z)
                If m + 1 < z Then
                    Dim al = t(z - 1), ar = Args(t, a + 2, m)
                    h(If(al.K = TK.Str, Unq(al.T), al.T)) = If(t(a).W("CAST"), Raw(t, LastAs(t, a + 2, m) + 1, m), Raw(t, ar(0).Item1, ar(0).Item2))
                End If
            End If
        Next
        Return h
    End Function

    ' Splits a batch into statements at ";" and where a new statement plainly begins.
    Function Split(t As List(Of Tok)) As List(Of List(Of Tok))
        Dim res As New List(Of List(Of Tok)), cur As New List(Of Tok), d = 0
        Dim first = "", prev = "", src = False, setSeen = False
        For Each k In t
            If d = 0 AndAlso k.S(";") Then
                If cur.Count > 0 Then res.Add(cur)
                cur = New List(Of Tok) : first = "" : src = False : setSeen = False : Continue For
            End If
            If d = 0 AndAlso k.K = TK.Word AndAlso cur.Count > 0 Then
                Dim u = k.U, starts = False
                Select Case u
                    Case "INSERT", "UPDATE", "DELETE", "TRUNCATE", "DROP", "CREATE", "ALTER", "BEGIN", "COMMIT", "ROLLBACK", "EXEC", "EXECUTE", "DECLARE", "PRINT"
                        starts = prev <> "ON"
                    Case "SELECT" : starts = (src OrElse Not {"INSERT", "WITH", "CREATE", "ALTER"}.Contains(first)) AndAlso Not {"UNION", "ALL", "EXCEPT", "INTERSECT"}.Contains(prev)
                    Case "SET" : starts = Not (first = "UPDATE" AndAlso Not setSeen)
                End Select
                If starts Then res.Add(cur) : cur = New List(Of Tok) : first = "" : src = False : setSeen = False
            End If
            If k.S("(") Then d += 1
            If k.S(")") Then d -= 1
            If d = 0 AndAlso k.W("SELECT", "VALUES") Then src = True
            If d = 0 AndAlso k.W("SET") Then setSeen = True
            If cur.Count = 0 Then first = k.U
            prev = If(k.K = TK.Word, k.U, k.T)
            cur.Add(k)
        Next
        If cur.Count > 0 Then res.Add(cur)
        Return res
    End Function

    Function IsProcDef(t As List(Of Tok)) As Boolean
        Return t.Count > 2 AndAlso t(0).W("CREATE") AndAlso t(1).W("PROC", "PROCEDURE")
    End Function

    ' Last part of a possibly qualified name such as dbo.[X].
    Function LastName(t As List(Of Tok), ByRef i As Integer) As String
        Dim nm = ""
        While i < t.Count AndAlso (t(i).K = TK.Ident OrElse (t(i).K = TK.Word AndAlso Not t(i).W("AS")) OrElse t(i).S("."))
            If Not t(i).S(".") Then nm = t(i).T
            i += 1
        End While
        Return nm
    End Function

    Function LitVal(t As List(Of Tok), ByRef i As Integer) As Object
        Dim neg = t(i).S("-")
        If neg Then i += 1
        Dim k = t(i)
        i += 1
        If k.K = TK.Str Then Return Unq(k.T)
        If k.W("NULL") Then Return DBNull.Value
        If k.K = TK.Num Then
            If k.T.Contains("."c) Then Return Double.Parse(If(neg, "-", "") & k.T, Inv)
            Return Long.Parse(If(neg, "-", "") & k.T, Inv)
        End If
        Return k.T
    End Function

    Function ParseProc(t As List(Of Tok)) As Proc
        Dim i = 2, p As New Proc
        p.Name = LastName(t, i)
        If i < t.Count AndAlso t(i).S("(") Then i += 1
        While i < t.Count AndAlso t(i).K = TK.Param
            Dim d As New PDef With {.Name = t(i).T, .Key = t(i).T.ToLowerInvariant()}
            i += 1
            If t(i).W("AS") Then i += 1
            Dim ts = i
            i += 1
            If i < t.Count AndAlso t(i).S("(") Then i = Close(t, i, t.Count) + 1
            d.Type = ParseType(Raw(t, ts, i))
            If i < t.Count AndAlso t(i).S("=") Then
                i += 1 : d.HasDef = True : d.Def = LitVal(t, i)
            End If
            While i < t.Count AndAlso t(i).W("OUT", "OUTPUT", "READONLY") : i += 1 : End While
            p.Pars.Add(d)
            If i < t.Count AndAlso t(i).S(",") Then i += 1
        End While
        While i < t.Count AndAlso Not t(i).W("AS") : i += 1 : End While
        i += 1
        Dim e = t.Count
        While e > i AndAlso t(e - 1).S(";") : e -= 1 : End While
        If i < e AndAlso t(i).W("BEGIN") AndAlso t(e - 1).W("END") Then i += 1 : e -= 1
        p.Body = Split(t.GetRange(i, Math.Max(0, e - i)))
        Return p
    End Function

    ' CREATE TABLE in SQL Server's dialect -> SQLite's, plus triggers that convert values written to
    ' typed columns (dates, bits, numbers) as SQL Server would store them.
    Function CreateTable(t As List(Of Tok)) As List(Of String)
        Dim i = 2, name = LastName(t, i)
        Dim m = Close(t, i, t.Count), items = Args(t, i + 1, m)
        Dim cols As New List(Of String), cons As New List(Of String), norm As New List(Of (String, String))
        Dim ident As String = Nothing
        For Each r In items
            For j = r.Item1 To r.Item2 - 1
                If t(j).W("IDENTITY") Then ident = t(r.Item1).T
            Next
        Next
        For Each r In items
            Dim a = r.Item1, z = r.Item2
            If t(a).W("CONSTRAINT") Then a += 2
            If a >= z Then Continue For
            If t(a).W("PRIMARY", "UNIQUE") Then
                Dim p = a + 1
                While p < z AndAlso Not t(p).S("(") : p += 1 : End While
                Dim pm = Close(t, p, z), lst = Rw(t, p + 1, pm)
                If t(a).W("PRIMARY") AndAlso ident IsNot Nothing Then
                    If pm = p + 2 AndAlso String.Equals(t(p + 1).T, ident, StringComparison.OrdinalIgnoreCase) Then Continue For
                    cons.Add("UNIQUE (" & lst & ")")
                Else
                    cons.Add(If(t(a).W("PRIMARY"), "PRIMARY KEY", "UNIQUE") & " (" & lst & ")")
                End If
                Continue For
            End If
            If t(a).W("FOREIGN", "CHECK") Then cons.Add(Rw(t, a, z)) : Continue For
            ' An inline INDEX item in CREATE TABLE is skipped, so no index is created for it. SQL
            ' Server builds such an index.
            If t(a).W("INDEX") Then Continue For
            Dim cn = t(a).T, jj = a + 2, ty = t(a + 1).T.ToLowerInvariant()
            If jj < z AndAlso t(jj).S("(") Then
                Dim pm = Close(t, jj, z)
                ty &= Raw(t, jj, pm + 1) : jj = pm + 1
            End If
            ' The IDENTITY column becomes an integer AUTOINCREMENT key whatever its declared type.
            ' The seed and increment given to IDENTITY are not read, so numbering starts at 1 and
            ' steps by 1, unlike SQL Server, which honours both.
            If String.Equals(cn, ident, StringComparison.OrdinalIgnoreCase) Then cols.Add(Q(cn) & " integer PRIMARY KEY AUTOINCREMENT") : Continue For
            Dim st = ParseType(ty), sb As New StringBuilder(Q(cn) & " " & ty)
            ' Every string column compares case-insensitively through NOCASE, and a COLLATE clause
            ' is skipped below. SQL Server compares by the collation actually declared for the
            ' column.
            If st.Kind = K.Str Then sb.Append(" COLLATE NOCASE")
            While jj < z
                Dim k = t(jj)
                If k.W("NOT") Then
                    sb.Append(" NOT NULL") : jj += 1
                ElseIf k.W("DEFAULT") Then
                    Dim e = jj + 2
                    If t(jj + 1).S("(") Then
                        e = Close(t, jj + 1, z) + 1
                    ElseIf t(jj + 1).S("-") Then
                        e = jj + 3
                    ElseIf e < z AndAlso t(e).S("(") Then
                        e = Close(t, e, z) + 1
                    End If
                    Dim dv = Regex.Replace(Rw(t, jj + 1, e), "getdate\s*\(\s*\)", "strftime('%Y-%m-%d %H:%M:%f','now','localtime')", RegexOptions.IgnoreCase)
                    sb.Append(" DEFAULT (" & dv & ")") : jj = e - 1
                ElseIf k.W("PRIMARY") Then
                    sb.Append(If(ident Is Nothing, " PRIMARY KEY", " UNIQUE")) : jj += 1
                ElseIf k.W("UNIQUE") Then
                    sb.Append(" UNIQUE")
                ElseIf k.W("CONSTRAINT", "COLLATE") Then
                    jj += 1
                ElseIf k.W("REFERENCES", "CHECK") Then
                    sb.Append(" " & Rw(t, jj, z)) : jj = z
                End If
                jj += 1
            End While
            cols.Add(sb.ToString())
            If st.Kind <> K.Str AndAlso st.Kind <> K.Unknown Then norm.Add((cn, ty))
        Next
        Dim tn = Q(name), res As New List(Of String) From {"CREATE TABLE " & tn & " (" & String.Join(", ", cols.Concat(cons)) & ")"}
        If norm.Count > 0 Then
            Dim upd = " BEGIN UPDATE " & tn & " SET " & String.Join(", ", norm.Select(Function(x) Q(x.Item1) & " = __cv('" & x.Item2 & "', " & Q(x.Item1) & ")")) & " WHERE rowid = NEW.rowid; END"
            res.Add("CREATE TRIGGER " & Q("__ins_" & name) & " AFTER INSERT ON " & tn & upd)
            res.Add("CREATE TRIGGER " & Q("__upd_" & name) & " AFTER UPDATE OF " & String.Join(", ", norm.Select(Function(x) Q(x.Item1))) & " ON " & tn & upd)
        End If
        Return res
    End Function
End Module
