''' <summary>
''' A posted collection summary, read only: type its number and press Enter, or browse the posted
''' summaries (FrmPostedCS). Print shows its report (frmCSReport).
''' </summary>
Public Class frmCSPosted
    Dim dao As New BaseDao

    Private Sub frmCSPosted_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    ''' <summary>
    ''' Upper-cased and trimmed, so every lookup and message uses one form of the number.
    ''' </summary>
    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    Private Function posted() As Boolean
        Return recordIsPosted(no(), "CS", "CSNO", "POSTINGL", "1")
    End Function

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        ' Enter loads both the head and the items of the typed number.
        If e.KeyCode = Keys.Enter Then
            LoadHead()
            LoadCS()
        End If
    End Sub

    Public Sub LoadHead()
        ' Fields are cleared first so an earlier summary never stays on screen after a failed
        ' lookup.
        txtDate.Text = ""
        txtSMCode.Text = ""
        ' A typed number that is not posted stops here with a message; an empty one goes on to the
        ' query.
        If no() <> "" And Not posted() Then
            MsgBox("No posted collection summary # " & no(), MsgBoxStyle.Exclamation)
            Return
        End If
        Dim head As DataTable = dao.querySP("CSSELECTHEAD", New Dictionary(Of String, Object) From {{"@CSNO", no()}})
        If head.Rows.Count > 0 Then
            txtDate.Text = Format(head.Rows(0)("CSDATE"), "MM/dd/yyyy")
            txtSMCode.Text = head.Rows(0)("SMCODE").ToString & " " & head.Rows(0)("SMNAME").ToString
        End If
    End Sub

    Public Sub LoadCS()
        ' An unposted number queries with empty text, so its items are never requested.
        dataCS.DataSource = dao.querySP("CSSELECTITEM", New Dictionary(Of String, Object) From {{"@CSNO", If(posted(), no(), "")}})
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        FrmPostedCS.Visible = True
        FrmPostedCS.BringToFront()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Printing is refused unless the number is posted.
        If posted() = False Then
            MsgBox("No posted collection summary # " & no(), MsgBoxStyle.Exclamation)
        Else
            With frmCSReport
                .Visible = True
                .BringToFront()
                .Print(no())
            End With
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
