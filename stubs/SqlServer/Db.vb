' One SQLite connection per client connection, and the execution of batches and procedures on it.
Imports System.Collections.Concurrent

Public Class RpcParam
    Public Name As String, Status As Byte, Value As Object, Raw As Byte()
End Class

Public Class Col
    Public Name As String, T As SqlType, Plp As Boolean
End Class

Public Class Db
    Public Shared File As String
    Shared ReadOnly Procs As New ConcurrentDictionary(Of String, Proc)(StringComparer.OrdinalIgnoreCase)
    Shared ReadOnly Fallback As String() = {"INTEGER", "REAL", "TEXT", "BLOB"}
    Shared ReadOnly Verbs As String() = {"SELECT", "INSERT", "UPDATE", "DELETE", "TRUNCATE", "DROP", "CREATE", "ALTER", "BEGIN", "COMMIT",
        "ROLLBACK", "SAVE", "EXEC", "EXECUTE", "DECLARE", "PRINT", "SET", "USE", "RETURN", "GO", "END", "WITH", "IF", "WHILE", "MERGE"}
    Public C As SqliteConnection, FmtOnly As Boolean, BulkTable As String

    Sub New()
        C = New SqliteConnection("Data Source=" & File & ";Pooling=False;Default Timeout=5")
        C.Open()
        Register(C)
        C.CreateFunction("__trancount", Function() If(InTran, 1L, 0L), False)
        Exec("PRAGMA busy_timeout=5000")
        Exec("PRAGMA synchronous=NORMAL")
        Exec("CREATE TABLE IF NOT EXISTS __procs (name TEXT PRIMARY KEY COLLATE NOCASE, src TEXT)")
    End Sub

    Sub Close()
        Try
            RollbackIfOpen()
        Catch
        End Try
        C.Dispose()
    End Sub

    ReadOnly Property InTran As Boolean
        Get
            Return SQLitePCL.raw.sqlite3_get_autocommit(C.Handle) = 0
        End Get
    End Property

    Sub RollbackIfOpen()
        If InTran Then Exec("ROLLBACK")
    End Sub

    Function Exec(sqlText As String, ParamArray args As Object()) As Object
        Using cmd = C.CreateCommand()
            cmd.CommandText = sqlText
            For i = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("$" & i, args(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' Runs a T-SQL batch; inProc makes statement results end with DONEINPROC instead of DONE.
    Sub RunBatch(text As String, pars As Dictionary(Of String, Object), w As TdsW, inProc As Boolean)
        Dim t = Lex(text)
        If IsProcDef(t) Then
            Dim p = ParseProc(t)
            Exec("INSERT OR REPLACE INTO __procs (name, src) VALUES ($0, $1)", p.Name, text)
            Procs(p.Name) = p
            Return
        End If
        Dim sts = Split(t)
        ' As SQL Server does, a batch whose first statement starts with a name that is no statement's
        ' keyword calls that procedure, as EXEC would.
        If sts.Count > 0 AndAlso (sts(0)(0).K = TK.Ident OrElse (sts(0)(0).K = TK.Word AndAlso Not Verbs.Contains(sts(0)(0).U))) Then sts(0).Insert(0, New Tok(TK.Word, "EXEC"))
        For Each st In sts
            RunStmt(st, pars, w, inProc)
        Next
    End Sub

    Function GetProc(name As String) As Proc
        Dim i = 0, nm = LastName(Lex(name), i), p As Proc = Nothing
        If Procs.TryGetValue(nm, p) Then Return p
        Dim src = Exec("SELECT src FROM __procs WHERE name = $0", nm)
        If Nul(src) Then Throw New SqlErr(2812, "Could not find stored procedure '" & nm & "'.")
        p = ParseProc(Lex(CStr(src)))
        Procs(nm) = p
        Return p
    End Function

    ' Runs a stored procedure with the caller's arguments converted to the declared parameter types.
    Sub RunProc(name As String, args As List(Of RpcParam), w As TdsW)
        Dim p = GetProc(name), vals As New Dictionary(Of String, Object), pos = 0
        For Each a In args
            Dim d As PDef
            If a.Name = "" Then
                d = If(pos < p.Pars.Count, p.Pars(pos), Nothing) : pos += 1
                If d Is Nothing Then Throw New SqlErr(8144, "Procedure or function " & p.Name & " has too many arguments specified.")
            Else
                Dim key = "@" & a.Name.TrimStart("@"c).ToLowerInvariant()
                d = p.Pars.Find(Function(x) x.Key = key)
                If d Is Nothing Then Throw New SqlErr(8145, key & " is not a parameter for procedure " & p.Name & ".")
            End If
            Try
                vals(d.Key) = ToSql(d.Type, a.Value)
            Catch ex As SqlErr
                Throw New SqlErr(8114, "Error converting data type " & If(TypeOf a.Value Is String, "nvarchar", a.Value.GetType().Name.ToLowerInvariant()) & " to " & d.Type.Name & ".")
            End Try
        Next
        For Each d In p.Pars
            If vals.ContainsKey(d.Key) Then Continue For
            If Not d.HasDef Then Throw New SqlErr(201, "Procedure or function '" & p.Name & "' expects parameter '" & d.Name & "', which was not supplied.")
            vals(d.Key) = ToSql(d.Type, d.Def)
        Next
        For Each st In p.Body
            RunStmt(st, vals, w, True)
        Next
    End Sub

    Sub RunStmt(t As List(Of Tok), pars As Dictionary(Of String, Object), w As TdsW, inProc As Boolean)
        Dim f = t(0).U, f2 = If(t.Count > 1, t(1).U, ""), dn As Byte = If(inProc, &HFF, &HFD)
        Select Case f
            Case "SET"
                ' Only SET FMTONLY is honoured; every other SET is dropped without effect, whereas
                ' SQL Server applies such options to the session.
                If f2 = "FMTONLY" Then FmtOnly = t(2).W("ON")
                Return
            ' These do nothing here: RETURN does not stop the statements after it, DECLARE creates
            ' no variable and PRINT sends no message, unlike SQL Server.
            Case "USE", "PRINT", "RETURN", "GO", "DECLARE", "END" : Return
            Case "CREATE"
                If f2 = "TABLE" Then
                    For Each s In CreateTable(t) : Exec(s) : Next
                    w.Done(dn, 1, 0, 0) : Return
                End If
                If f2 = "VIEW" Then
                    Dim i = 2, nm = LastName(t, i)
                    Exec("CREATE VIEW " & Q(nm) & " AS " & Rw(t, i + 1, t.Count))
                    w.Done(dn, 1, 0, 0) : Return
                End If
                If IsProcDef(t) Then RunBatch(String.Join(" ", t.Select(Function(x) If(x.K = TK.Ident, "[" & x.T & "]", x.T))), pars, w, inProc) : Return
            ' Any statement starting with BEGIN, a BEGIN...END block included, opens an immediate
            ' SQLite transaction here; in SQL Server only BEGIN TRAN starts one.
            Case "BEGIN" : Exec("BEGIN IMMEDIATE") : Return
            Case "INSERT"
                If f2 = "BULK" Then
                    Dim i = 2
                    BulkTable = LastName(t, i) : w.Done(dn, 0, 0, 0) : Return
                End If
            Case "COMMIT", "ROLLBACK"
                ' With no open transaction, COMMIT and ROLLBACK are ignored here, while SQL Server
                ' raises error 3902 or 3903.
                If InTran Then Exec(f)
                Return
            Case "EXEC", "EXECUTE"
                Dim i = 1, nm = LastName(t, i), args As New List(Of RpcParam)
                If nm.Equals("sp_tablecollations_100", StringComparison.OrdinalIgnoreCase) Then
                    Dim tn = Lex(Unq(t(i).T)), j = 0
                    ' Answers with column ids and names from SQLite's table info and NULL
                    ' collations, whereas SQL Server reports the columns' real collation details.
                    Query("SELECT cid + 1 AS colid, name, NULL AS collation1, NULL AS collation2 FROM pragma_table_info(@t)", New Dictionary(Of String, Object) From {{"@t", LastName(tn, j)}}, Nothing, w, &HFF, False) : w.ReturnStatus() : w.Done(&HFE, 1, 0, 0)
                    Return
                End If
                While i < t.Count
                    Dim a As New RpcParam With {.Name = ""}
                    If t(i).K = TK.Param Then a.Name = t(i).T : i += 2
                    a.Value = LitVal(t, i) : args.Add(a)
                    If i < t.Count AndAlso t(i).S(",") Then i += 1
                End While
                RunProc(nm, args, w) : w.ReturnStatus() : w.Done(&HFE, 1, 0, 0)
                Return
        End Select
        t = DateParams(t)
        Query(Rw(t, 0, t.Count), pars, If(f = "SELECT" OrElse f = "WITH", Hints(t), Nothing), w, dn,
              f = "INSERT" OrElse f = "UPDATE" OrElse f = "DELETE" OrElse f = "TRUNCATE")
    End Sub

    ' SQL Server converts a value compared with a datetime column to datetime (the DAOs pass dates as
    ' strings): "col op @p", "@p op col" and "col [NOT] BETWEEN @a AND @b" get the column's conversion,
    ' for the columns declared datetime/date in the tables that the statement names.
    Function DateParams(t As List(Of Tok)) As List(Of Tok)
        If Not t.Any(Function(x) x.K = TK.Param AndAlso Not x.T.StartsWith("@@")) Then Return t
        Dim dts As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For j = 0 To t.Count - 2
            If Not t(j).W("FROM", "JOIN", "UPDATE", "INTO", "DELETE") Then Continue For
            Dim i = j + 1
            While i + 2 < t.Count AndAlso t(i + 1).S(".") : i += 2 : End While
            Using cmd = C.CreateCommand()
                cmd.CommandText = "SELECT name, type FROM pragma_table_info($0)"
                cmd.Parameters.AddWithValue("$0", t(i).T)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        If ParseType(r.GetString(1)).Kind = K.Dt Then dts(r.GetString(0)) = r.GetString(1).ToLowerInvariant()
                    End While
                End Using
            End Using
        Next
        If dts.Count = 0 Then Return t
        Dim cmp = Function(k As Integer) k >= 0 AndAlso k < t.Count AndAlso t(k).K = TK.Sym AndAlso {"=", "<>", "!=", "<", ">", "<=", ">="}.Contains(t(k).T)
        Dim col = Function(k As Integer) As String
                      If k > 0 AndAlso t(k).W("NOT") Then k -= 1
                      If k + 2 < t.Count AndAlso t(k + 1).S(".") Then k += 2
                      Return If(k >= 0 AndAlso k < t.Count AndAlso (t(k).K = TK.Word OrElse t(k).K = TK.Ident), t(k).T, "")
                  End Function
        Dim res As New List(Of Tok)(t)
        For j = 0 To t.Count - 1
            If t(j).K <> TK.Param OrElse t(j).T.StartsWith("@@") Then Continue For
            Dim c = ""
            If cmp(j - 1) Then c = col(j - 2) Else If j >= 2 AndAlso t(j - 1).W("BETWEEN") Then c = col(j - 2)
            If c = "" AndAlso j >= 4 AndAlso t(j - 1).W("AND") AndAlso t(j - 3).W("BETWEEN") Then c = col(j - 4)
            If Not dts.ContainsKey(c) AndAlso cmp(j + 1) Then c = col(j + 2)
            If dts.ContainsKey(c) Then res(j) = New Tok(TK.Word, "__cv('" & dts(c) & "', " & t(j).T.ToLowerInvariant() & ")")
        Next
        Return res
    End Function

    Sub Query(sqlText As String, pars As Dictionary(Of String, Object), hints As Dictionary(Of String, String), w As TdsW, dn As Byte, dml As Boolean)
        Using cmd = C.CreateCommand()
            cmd.CommandText = sqlText
            If pars IsNot Nothing Then
                For Each kv In pars
                    If Regex.IsMatch(sqlText, Regex.Escape(kv.Key) & "(?![\w@#$])") Then cmd.Parameters.AddWithValue(kv.Key, BindVal(kv.Value))
                Next
            End If
            Dim r As SqliteDataReader
            Try
                r = cmd.ExecuteReader()
            Catch ex As InvalidOperationException When ex.Message.StartsWith("Must add values")
                Dim nm = Regex.Matches(Regex.Replace(sqlText, "'[^']*'", ""), "@\w+").Select(Function(x) x.Value).FirstOrDefault(Function(x) pars Is Nothing OrElse Not pars.ContainsKey(x))
                Throw New SqlErr(137, "Must declare the scalar variable """ & nm & """.")
            End Try
            Using r
                If r.FieldCount > 0 Then
                    Dim tmp As New TdsW, n = WriteResult(r, hints, tmp)
                    w.Append(tmp)
                    w.Done(dn, &H11, &HC1, n)
                ElseIf dml Then
                    w.Done(dn, &H11, &HC3, Math.Max(0, r.RecordsAffected))
                Else
                    w.Done(dn, 1, 0, 0)
                End If
            End Using
        End Using
    End Sub

    ' Sends one result set: column types from the declared types of source columns, CAST hints, or the values.
    Function WriteResult(r As SqliteDataReader, hints As Dictionary(Of String, String), w As TdsW) As Long
        Dim n = r.FieldCount, cols(n - 1) As Col, schema As DataTable = Nothing
        For i = 0 To n - 1
            Dim c As New Col With {.Name = r.GetName(i)}, dn = r.GetDataTypeName(i)
            If Not Fallback.Contains(dn) Then c.T = ParseType(dn)
            If (c.T Is Nothing OrElse c.T.Kind = K.Unknown) AndAlso hints IsNot Nothing AndAlso hints.ContainsKey(c.Name) Then c.T = ParseType(hints(c.Name))
            If c.T IsNot Nothing AndAlso c.T.Kind = K.Unknown Then c.T = Nothing
            If c.T IsNot Nothing AndAlso (c.T.Name = "decimal" OrElse c.T.Name = "numeric") AndAlso dn = c.T.Name Then
                If schema Is Nothing Then schema = r.GetSchemaTable()
                Dim bt = schema.Rows(i)("BaseTableName"), bc = schema.Rows(i)("BaseColumnName")
                Dim full = If(Nul(bt) OrElse Nul(bc), Nothing, TryCast(Exec("SELECT type FROM pragma_table_info($0) WHERE name = $1 COLLATE NOCASE", bt, bc), String))
                If full IsNot Nothing Then c.T = ParseType(full)
            End If
            ' An alias containing "(" or starting with a digit or a quote is blanked here, while
            ' SQL Server sends such aliases as written.
            If c.Name.Contains("("c) OrElse c.Name = "" OrElse Char.IsDigit(c.Name(0)) OrElse c.Name(0) = "'"c Then c.Name = ""
            cols(i) = c
        Next
        Dim rows As New List(Of Object())
        While Not FmtOnly AndAlso r.Read()
            Dim v(n - 1) As Object
            r.GetValues(v)
            rows.Add(v)
        End While
        For i = 0 To n - 1
            Dim c = cols(i)
            ' With no declared type or CAST hint, the type is guessed from the values, unlike SQL
            ' Server, which sends the expression's own type: longs within int range give int;
            ' doubles 1.5 and 2.125 give decimal(38,3), the scale being at least 2; strings all
            ' shaped "2000-01-01 00:00:00.000" give datetime.
            If c.T Is Nothing Then c.T = Infer(rows, i)
            If c.T.Kind = K.Str Then
                For Each row In rows
                    If Not Nul(row(i)) Then row(i) = ToStr(row(i)) : c.Plp = c.Plp OrElse CStr(row(i)).Length > 4000
                Next
            End If
        Next
        w.ColMeta(cols)
        For Each row In rows
            w.Row(cols, row)
        Next
        Return rows.Count
    End Function

    Shared ReadOnly DfRx As New Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}$")

    Shared Function Infer(rows As List(Of Object()), i As Integer) As SqlType
        Dim hasL = False, hasD = False, hasS = False, allDt = True, big = False, sc = 2, flt = False
        For Each row In rows
            Dim v = row(i)
            If Nul(v) Then Continue For
            If TypeOf v Is Long Then
                hasL = True : big = big OrElse CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue
            ElseIf TypeOf v Is Double Then
                hasD = True
                Dim d = CDbl(v), s = 0
                While s <= 4 AndAlso Math.Abs(Math.Round(d, s) - d) > 0.000000001 * Math.Max(1, Math.Abs(d)) : s += 1 : End While
                If s > 4 OrElse Math.Abs(d) > 1.0E+20 Then flt = True Else sc = Math.Max(sc, s)
            Else
                hasS = True : allDt = allDt AndAlso TypeOf v Is String AndAlso DfRx.IsMatch(CStr(v))
            End If
        Next
        If hasS Then Return ParseType(If(allDt AndAlso Not hasL AndAlso Not hasD, "datetime", "nvarchar"))
        If hasD Then Return ParseType(If(flt, "float", "decimal(38," & sc & ")"))
        If hasL Then Return ParseType(If(big, "bigint", "int"))
        Return ParseType("nvarchar")
    End Function
End Class
