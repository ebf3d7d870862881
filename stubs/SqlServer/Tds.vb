' The TDS side: token writer, request parsing and the per-connection loop.
Imports System.Net.Sockets
Imports System.Threading

Public Class TdsW
    Public ReadOnly M As New MemoryStream
    Private lastDone As Long = -1
    Public Shared ReadOnly Coll As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Sub B(x As Integer)
        M.WriteByte(CByte(x And &HFF))
    End Sub
    Sub U16(x As Integer)
        B(x) : B(x >> 8)
    End Sub
    Sub Bs(x As Byte())
        M.Write(x, 0, x.Length)
    End Sub
    Sub I32(x As Integer)
        Bs(BitConverter.GetBytes(x))
    End Sub
    Sub I64(x As Long)
        Bs(BitConverter.GetBytes(x))
    End Sub
    Sub BVar(s As String)
        If s.Length > 255 Then s = s.Substring(0, 255)
        B(s.Length) : Bs(Encoding.Unicode.GetBytes(s))
    End Sub

    Sub Done(tok As Byte, status As Integer, cmd As Integer, count As Long)
        B(tok) : lastDone = M.Position : U16(status) : U16(cmd) : I64(count)
    End Sub

    ' Makes the last DONE of a batch final (clears its "more" bit), or adds one.
    Sub Finish()
        If lastDone < 0 Then Done(&HFD, 0, 0, 0) Else M.GetBuffer()(CInt(lastDone)) = CByte(M.GetBuffer()(CInt(lastDone)) And &HFE)
    End Sub

    Sub Append(o As TdsW)
        If o.lastDone >= 0 Then lastDone = M.Position + o.lastDone
        o.M.WriteTo(M)
    End Sub

    Sub Env(type As Integer, nv As Byte(), ov As Byte())
        B(&HE3) : U16(3 + nv.Length + ov.Length) : B(type) : B(nv.Length) : Bs(nv) : B(ov.Length) : Bs(ov)
    End Sub
    Sub EnvStr(type As Integer, nv As String, ov As String)
        B(&HE3) : U16(3 + 2 * (nv.Length + ov.Length)) : B(type) : BVar(nv) : BVar(ov)
    End Sub

    Sub Err(num As Integer, msg As String, Optional cls As Integer = 16)
        If msg.Length > 4000 Then msg = msg.Substring(0, 4000)
        Const srv = "SqlServer"
        B(&HAA) : U16(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + srv.Length * 2 + 1 + 4)
        ' The error's state is always 1, the procedure name is always empty and the line number is
        ' always 1. SQL Server fills these from where the error was raised.
        I32(num) : B(1) : B(cls) : U16(msg.Length) : Bs(Encoding.Unicode.GetBytes(msg)) : BVar(srv) : BVar("") : I32(1)
    End Sub
    ' The message of an exception without SQLite's "SQLite Error 1: '...'." wrapping.
    Shared Function Msg(ex As Exception) As String
        Dim m = Regex.Match(ex.Message, "^SQLite Error \d+: '(.*)'\.?$", RegexOptions.Singleline)
        Return If(m.Success, m.Groups(1).Value, ex.Message)
    End Function
    Sub Err(ex As Exception)
        Dim s = Msg(ex)
        ' Only a SqlErr number, 2627 for a UNIQUE failure and 515 for a NOT NULL failure are
        ' mapped; everything else becomes 50000. SQL Server reports 2601 rather than 2627 when the
        ' duplicate comes from a unique index.
        Err(If(TypeOf ex Is SqlErr, CType(ex, SqlErr).Number, If(s.Contains("UNIQUE constraint"), 2627, If(s.Contains("NOT NULL constraint"), 515, 50000))), s)
    End Sub

    Sub ReturnStatus()
        ' The return status is always 0, whereas SQL Server sends the value given by the
        ' procedure's RETURN statement.
        B(&H79) : I32(0)
    End Sub

    Sub ColMeta(cols As Col())
        B(&H81) : U16(cols.Length)
        For Each c In cols
            ' Every column is sent with user type 0 and flags marking it nullable, whatever the
            ' table declares. SQL Server reports each column's real nullability.
            I32(0) : U16(1)
            Select Case c.T.Kind
                Case K.Int : B(&H26) : B(4)
                Case K.Big : B(&H26) : B(8)
                Case K.Bit : B(&H68) : B(1)
                Case K.Flt : B(&H6D) : B(8)
                Case K.Dec : B(&H6A) : B(17) : B(c.T.Prec) : B(c.T.Scale)
                Case K.Dt : B(&H6F) : B(8)
                Case Else : B(&HE7) : U16(If(c.Plp, &HFFFF, 8000)) : Bs(Coll)
            End Select
            BVar(c.Name)
        Next
    End Sub

    Sub Row(cols As Col(), vals As Object())
        B(&HD1)
        For i = 0 To cols.Length - 1
            Dim c = cols(i), v = vals(i)
            If Nul(v) Then
                If c.T.Kind = K.Str OrElse c.T.Kind = K.Unknown Then
                    If c.Plp Then I64(-1) Else U16(&HFFFF)
                Else
                    B(0)
                End If
                Continue For
            End If
            Select Case c.T.Kind
                Case K.Int : B(4) : I32(CInt(ToSql(c.T, v)))
                Case K.Big : B(8) : I64(CLng(ToSql(c.T, v)))
                Case K.Bit : B(1) : B(CInt(ToSql(c.T, v)))
                Case K.Flt : B(8) : Bs(BitConverter.GetBytes(CDbl(ToSql(c.T, v))))
                Case K.Dec
                    Dim d = Math.Round(CDec(ToSql(c.T, v)), c.T.Scale, MidpointRounding.AwayFromZero)
                    Dim bits = Decimal.GetBits(Decimal.Truncate(d * CDec(Math.Pow(10, c.T.Scale))))
                    B(17) : B(If(d < 0, 0, 1)) : I32(bits(0)) : I32(bits(1)) : I32(bits(2)) : I32(0)
                Case K.Dt
                    Dim d = ToDate(v), ticks = CLng(Math.Round((d - d.Date).TotalMilliseconds * 0.3)), days = (d.Date - New DateTime(1900, 1, 1)).Days
                    If ticks >= 25920000 Then days += 1 : ticks = 0
                    B(8) : I32(days) : I32(CInt(ticks))
                Case Else
                    Dim u = Encoding.Unicode.GetBytes(ToStr(v))
                    If c.Plp Then
                        I64(u.Length)
                        If u.Length > 0 Then I32(u.Length) : Bs(u)
                        I32(0)
                    Else
                        U16(u.Length) : Bs(u)
                    End If
            End Select
        Next
    End Sub
End Class

Public Class Session
    Shared LastTran As Long
    ReadOnly cl As TcpClient, ns As NetworkStream
    Dim db As Db, pkt As Integer = 4096, tranId As Long, pktId As Integer

    Sub New(c As TcpClient)
        cl = c : ns = c.GetStream() : c.NoDelay = True
    End Sub

    Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte, o = 0
        While o < n
            Dim r = ns.Read(b, o, n - o)
            If r <= 0 Then Return Nothing
            o += r
        End While
        Return b
    End Function

    ' One request: the payloads of its packets up to the one marked end-of-message.
    Function ReadMsg(ByRef typ As Byte, ByRef reset As Boolean) As Byte()
        Dim ms As New MemoryStream, first = True
        Do
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            typ = h(0)
            If first Then reset = (h(1) And 8) <> 0
            first = False
            Dim body = ReadExact(h(2) * 256 + h(3) - 8)
            If body Is Nothing Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Sub Send(w As TdsW)
        Dim data = w.M.ToArray(), o = 0, sz = pkt - 8
        Do
            Dim n = Math.Min(sz, data.Length - o), last = o + n >= data.Length
            Dim h As Byte() = {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 0, CByte(pktId And &HFF), 0}
            pktId += 1
            ns.Write(h, 0, 8) : ns.Write(data, o, n)
            o += n
        Loop Until o >= data.Length
        ns.Flush()
    End Sub

    Sub Run()
        Try
            Do
                Dim typ As Byte, reset As Boolean
                Dim m = ReadMsg(typ, reset)
                If m Is Nothing Then Exit Do
                Dim w As New TdsW
                If reset AndAlso db IsNot Nothing Then db.RollbackIfOpen() : db.BulkTable = Nothing : w.Env(18, {}, {})
                If db IsNot Nothing Then db.FmtOnly = False
                Select Case typ
                    Case &H12 : Prelogin(w)
                    Case &H10
                        If Not Login(m, w) Then Send(w) : Exit Do
                    Case 1
                        Try
                            db.RunBatch(Encoding.Unicode.GetString(m, Hdr(m), m.Length - Hdr(m)), Nothing, w, False)
                            w.Finish()
                        Catch ex As Exception
                            w.Err(ex) : w.Done(&HFD, 2, 0, 0)
                        End Try
                    Case 3 : Rpc(m, w)
                    Case 7
                        Try
                            w.Done(&HFD, &H10, 0, Bulk(m))
                        Catch ex As Exception
                            w.Err(ex) : w.Done(&HFD, 2, 0, 0)
                        End Try
                    Case 14 : Tm(m, w)
                    ' Requests are handled one at a time, so by the time an attention arrives
                    ' there is nothing left to cancel. It is simply acknowledged with a DONE
                    ' carrying the attention bit.
                    Case 6 : w.Done(&HFD, &H20, 0, 0)
                    Case Else : Exit Do
                End Select
                Send(w)
            Loop
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("connection error: " & ex.ToString())
        Finally
            If db IsNot Nothing Then db.Close()
            cl.Close()
        End Try
    End Sub

    Shared Function U16(m As Byte(), p As Integer) As Integer
        Return m(p) Or (CInt(m(p + 1)) << 8)
    End Function

    ' Start of the request after its ALL_HEADERS block.
    Shared Function Hdr(m As Byte()) As Integer
        If m.Length < 4 Then Return 0
        Dim l = BitConverter.ToInt32(m, 0)
        Return If(l >= 4 AndAlso l <= m.Length, l, 0)
    End Function

    Sub Prelogin(w As TdsW)
        w.Bs({0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, &HFF,
              16, 0, 7, &HD0, 0, 0, 2, 0, 0})
    End Sub

    Function Login(m As Byte(), w As TdsW) As Boolean
        Dim ps = BitConverter.ToInt32(m, 8)
        Dim str = Function(off As Integer) Encoding.Unicode.GetString(m, U16(m, off), U16(m, off + 2) * 2)
        Dim pw = m.Skip(U16(m, 44)).Take(U16(m, 46) * 2).Select(Function(x) CByte((((x Xor &HA5) << 4) Or ((x Xor &HA5) >> 4)) And &HFF)).ToArray()
        Dim user = str(40), dbn = str(68)
        If Not String.Equals(user, Program.User, StringComparison.OrdinalIgnoreCase) OrElse Encoding.Unicode.GetString(pw) <> Program.Pass Then
            w.Err(18456, "Login failed for user '" & user & "'.", 14) : w.Done(&HFD, 2, 0, 0)
            Return False
        End If
        db = New Db()
        pkt = If(ps >= 512 AndAlso ps <= 32767, ps, 4096)
        ' The database name from the login is only echoed back and never checked. SQL Server
        ' refuses a login to a database that does not exist.
        w.EnvStr(1, If(dbn = "", "master", dbn), "master")
        w.Env(7, TdsW.Coll, {})
        w.EnvStr(2, "us_english", "")
        w.EnvStr(4, pkt.ToString(), "4096")
        Const prog = "Microsoft SQL Server"
        w.B(&HAD) : w.U16(10 + prog.Length * 2) : w.B(1) : w.Bs({&H74, 0, 0, 4}) : w.BVar(prog) : w.Bs({16, 0, 7, &HD0})
        w.Done(&HFD, 0, 0, 0)
        Return True
    End Function

    Sub Rpc(m As Byte(), w As TdsW)
        Dim args As New List(Of RpcParam)
        Try
            Dim p = Hdr(m), nl = U16(m, p), name As String
            p += 2
            If nl = &HFFFF Then
                ' Among procedure IDs, only 10 is given a name (sp_executesql). Any other ID
                ' becomes a "#n" name, whereas SQL Server maps those IDs to its other system
                ' procedures such as sp_prepare.
                name = If(U16(m, p) = 10, "sp_executesql", "#" & U16(m, p)) : p += 2
            Else
                name = Encoding.Unicode.GetString(m, p, nl * 2) : p += nl * 2
            End If
            p += 2
            While p < m.Length AndAlso m(p) <> &H80 AndAlso m(p) <> &HFF
                Dim a As New RpcParam With {.Name = Encoding.Unicode.GetString(m, p + 1, m(p) * 2)}
                p += 1 + m(p) * 2
                a.Status = m(p) : p += 1
                Dim s = p
                a.Value = ReadValue(m, p)
                a.Raw = m.Skip(s).Take(p - s).ToArray()
                args.Add(a)
            End While
            If name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Dim pars As New Dictionary(Of String, Object)
                For Each a In args.Skip(2)
                    pars("@" & a.Name.TrimStart("@"c).ToLowerInvariant()) = BindVal(a.Value)
                Next
                db.RunBatch(If(args.Count > 0, ToStr(args(0).Value), ""), pars, w, True)
            Else
                db.RunProc(name, args, w)
            End If
            w.ReturnStatus()
            For i = 0 To args.Count - 1
                Dim a = args(i)
                If (a.Status And 1) = 0 Then Continue For
                ' An output parameter is returned with the same bytes the client sent. SQL Server
                ' returns the value the procedure assigned to it.
                w.B(&HAC) : w.U16(i) : w.BVar(a.Name) : w.B(1) : w.I32(0) : w.U16(0) : w.Bs(a.Raw)
            Next
            w.Done(&HFE, 0, 0, 0)
        Catch ex As Exception
            w.Err(ex) : w.Done(&HFE, 2, 0, 0)
        End Try
    End Sub

    ' A parameter's TYPE_INFO and value, as a .NET value.
    Shared Function ReadValue(m As Byte(), ByRef p As Integer) As Object
        Return ReadData(m, p, ReadType(m, p))
    End Function

    ' A TYPE_INFO: the type byte, the scale, and whether the length is PLP or 2 bytes (else 1 byte).
    Shared Function ReadType(m As Byte(), ByRef p As Integer) As (T As Byte, Sc As Integer, Plp As Boolean, U16 As Boolean)
        Dim t = m(p), sc = 0, plp = False, u16len = False
        p += 1
        Select Case t
            Case &H26, &H68, &H6D, &H6F, &H6E, &H24 : p += 1
            Case &H6A, &H6C : sc = m(p + 2) : p += 3
            Case &HE7, &HA7, &HEF, &HAF : plp = U16(m, p) = &HFFFF : p += 7 : u16len = True
            Case &HA5, &HAD : plp = U16(m, p) = &HFFFF : p += 2 : u16len = True
            Case Else : Throw New SqlErr(50000, "Unsupported parameter type 0x" & t.ToString("X2") & ".")
        End Select
        Return (t, sc, plp, u16len)
    End Function

    Shared Function ReadData(m As Byte(), ByRef p As Integer, ti As (T As Byte, Sc As Integer, Plp As Boolean, U16 As Boolean)) As Object
        Dim t = ti.T, sc = ti.Sc, plp = ti.Plp, u16len = ti.U16
        Dim l As Integer
        If plp Then
            If BitConverter.ToInt64(m, p) = -1 Then p += 8 : Return DBNull.Value
            p += 8
            Dim ms As New MemoryStream
            Do
                Dim cl = BitConverter.ToInt32(m, p)
                p += 4
                If cl = 0 Then Exit Do
                ms.Write(m, p, cl) : p += cl
            Loop
            Return Decode(t, ms.ToArray(), sc)
        ElseIf u16len Then
            l = U16(m, p) : p += 2
            If l = &HFFFF Then Return DBNull.Value
        Else
            l = m(p) : p += 1
            If l = 0 Then Return DBNull.Value
        End If
        Dim b = m.Skip(p).Take(l).ToArray()
        p += l
        Return Decode(t, b, sc)
    End Function

    Shared Function Decode(t As Byte, b As Byte(), sc As Integer) As Object
        Select Case t
            Case &H26
                Select Case b.Length
                    Case 1 : Return CLng(b(0))
                    Case 2 : Return CLng(BitConverter.ToInt16(b, 0))
                    Case 4 : Return CLng(BitConverter.ToInt32(b, 0))
                    Case Else : Return BitConverter.ToInt64(b, 0)
                End Select
            Case &H68 : Return If(b(0) <> 0, 1L, 0L)
            Case &H6D : Return If(b.Length = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
            Case &H6E
                Return If(b.Length = 4, BitConverter.ToInt32(b, 0), (CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4)) / 10000D
            Case &H6F
                Dim d As New DateTime(1900, 1, 1)
                If b.Length = 4 Then Return d.AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                Return d.AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) / 0.3))
            Case &H6A, &H6C
                Dim x(15) As Byte
                Array.Copy(b, 1, x, 0, b.Length - 1)
                Return New Decimal(BitConverter.ToInt32(x, 0), BitConverter.ToInt32(x, 4), BitConverter.ToInt32(x, 8), b(0) = 0, CByte(sc))
            Case &HE7, &HEF : Return Encoding.Unicode.GetString(b)
            Case &HA7, &HAF : Return Encoding.Latin1.GetString(b)
            Case &H24 : Return New Guid(b).ToString()
        End Select
        Return b
    End Function

    ' A bulk load after "insert bulk": COLMETADATA, ROW tokens and DONE; returns the rows inserted.
    Function Bulk(m As Byte()) As Long
        If db.BulkTable Is Nothing OrElse m.Length < 3 OrElse m(0) <> &H81 Then Throw New SqlErr(4804, "The bulk load has no insert bulk before it.")
        Dim n = U16(m, 1), p = 3, tis(n - 1) As (T As Byte, Sc As Integer, Plp As Boolean, U16 As Boolean), names(n - 1) As String, rows = 0L
        For i = 0 To n - 1
            p += 6 : tis(i) = ReadType(m, p)
            names(i) = Encoding.Unicode.GetString(m, p + 1, m(p) * 2) : p += 1 + m(p) * 2
        Next
        Dim tbl = db.BulkTable
        db.BulkTable = Nothing
        db.Exec("SAVEPOINT bulk")
        Try
            Using cmd = db.C.CreateCommand()
                cmd.CommandText = "INSERT INTO " & Q(tbl) & " (" & String.Join(", ", names.Select(Function(x) Q(x))) & ") VALUES (" & String.Join(", ", names.Select(Function(x, i) "$" & i)) & ")"
                For i = 0 To n - 1 : cmd.Parameters.Add(New SqliteParameter("$" & i, Nothing)) : Next
                While p < m.Length AndAlso m(p) = &HD1
                    p += 1
                    For i = 0 To n - 1 : cmd.Parameters(i).Value = BindVal(ReadData(m, p, tis(i))) : Next
                    rows += cmd.ExecuteNonQuery()
                End While
                If p < m.Length AndAlso m(p) <> &HFD Then Throw New SqlErr(4804, "Unsupported token 0x" & m(p).ToString("X2") & " in the bulk load.")
            End Using
            db.Exec("RELEASE bulk")
            Return rows
        Catch
            db.Exec("ROLLBACK TO bulk") : db.Exec("RELEASE bulk")
            Throw
        End Try
    End Function

    ' Transaction manager requests: begin, commit, rollback.
    Sub Tm(m As Byte(), w As TdsW)
        Dim p = Hdr(m), rq = U16(m, p)
        Try
            If rq = 5 Then
                db.Exec("BEGIN IMMEDIATE")
                tranId = Interlocked.Increment(LastTran)
                w.Env(8, BitConverter.GetBytes(tranId), {})
            ElseIf rq = 7 OrElse rq = 8 Then
                If db.InTran Then db.Exec(If(rq = 7, "COMMIT", "ROLLBACK"))
                w.Env(If(rq = 7, 9, 10), {}, BitConverter.GetBytes(tranId))
            Else
                Throw New SqlErr(50000, "Unsupported transaction request " & rq & ".")
            End If
            w.Done(&HFD, 0, 0, 0)
        Catch ex As Exception
            w.Err(ex) : w.Done(&HFD, 2, 0, 0)
        End Try
    End Sub
End Class
