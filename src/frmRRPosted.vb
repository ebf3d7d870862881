''' <summary>
''' A posted remittance, read only: type its number and press Enter. Reopen (RR_REOPEN role) sets
''' it back to unposted so that frmRR can change it.
''' </summary>
Public Class frmRRPosted
    ''' <summary>
    ''' The one data access object for this form, used by the header query, the line query and the
    ''' reopen call.
    ''' </summary>
    Dim dao As New BaseDao

    Private Sub frmRRPosted_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Function no() As String
        ' Upper-cased and trimmed, so "rr12 " and "RR12" name the same remittance in every query,
        ' check and message.
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    Private Function posted() As Boolean
        ' Passes the RR table, its RRNO key and the POSTINGL flag with "1" to recordIsPosted. Each
        ' caller asks again, so a reopen shows up on the next load.
        Return recordIsPosted(no(), "RR", "RRNO", "POSTINGL", "1")
    End Function

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The header loads before the lines. Each method checks the posted state on its own,
            ' so the lines never depend on the header having passed.
            Loadhead()
            LoadRR()
        End If
    End Sub

    Public Sub Loadhead()
        ' Both fields are cleared before any check, so a rejected or unknown number leaves no
        ' header from the last remittance.
        txtDate.Text = ""
        txtSMCode.Text = ""
        ' An empty box skips the warning and still runs the head query. A typed number that is not
        ' posted stops here with the fields left blank.
        If no() <> "" And Not posted() Then
            MsgBox("No posted remittance # " & no(), MsgBoxStyle.Exclamation)
            Return
        End If
        Dim head As DataTable = dao.querySP("RRSELECTHEAD", New Dictionary(Of String, Object) From {{"@RRNO", no()}})
        If head.Rows.Count > 0 Then
            txtDate.Text = Format(head.Rows(0)("RRDATE"), "MM/dd/yyyy")
            txtSMCode.Text = head.Rows(0)("SMCODE").ToString & " " & head.Rows(0)("SMNAME").ToString
        End If
    End Sub

    ''' <summary>
    ''' Shows the payment lines and their total; an unposted number shows none.
    ''' </summary>
    Public Sub LoadRR()
        ' An unposted number is replaced by "" before the query. LoadRR therefore cannot show
        ' lines for a number that Loadhead refused.
        Dim lines As DataTable = dao.querySP("RRSELECTITEM", New Dictionary(Of String, Object) From {{"@RRNO", If(posted(), no(), "")}})
        data.DataSource = lines
        ' Each AMOUNT goes through Val, so a null or non-numeric amount counts as 0. For example,
        ' 1200.5 and 300 show as "1,500.50".
        txtTotal.Text = Format(lines.Rows.Cast(Of DataRow).Sum(Function(row) Val(row("AMOUNT").ToString)), "#,##0.00")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The checks run in order: the role first, then the posted state, then the user's
        ' confirmation. Nothing is changed unless all three pass.
        If New UserDao().canReopenRemittance() = False Then
            MsgBox("Access denied", MsgBoxStyle.Exclamation)
        ElseIf posted() = False Then
            MsgBox("No posted remittance # " & no(), MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Reopen remittance # " & no() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                ' If RRREOPEN fails, the error is shown and the number stays in the box.
                dao.executeSP("RRREOPEN", New Dictionary(Of String, Object) From {{"@RRNO", no()}})
                MsgBox("Remittance reopened", MsgBoxStyle.Information)
                ' Clearing the box and reloading blanks the screen, because the remittance is no
                ' longer posted and this form shows only posted ones.
                txtNo.Text = ""
                Loadhead()
                LoadRR()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
