''' <summary>
''' Posts a saved delivery receiving: type its number and press Enter to review it, then Post to
''' stock its lines in.
''' </summary>
Public Class frmReceivingPost
    ''' <summary>
    ''' The one data access object for the load and the post.
    ''' </summary>
    Dim dao As New BaseDao

    Private Sub frmReceivingPost_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Function no() As String
        ' Normalized the same way as frmReceiving, so a number passed from that form matches.
        Return txtNO.Text.ToString.ToUpper.Trim
    End Function

    Private Sub txtNO_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNO.KeyDown
        If e.KeyCode = Keys.Enter Then LoadReceiving()
    End Sub

    ''' <summary>
    ''' Shows the receiving's header, lines and total; a posted or unknown number shows none.
    ''' </summary>
    Public Sub LoadReceiving()
        Dim head As DataTable = dao.querySP("RECEIVING_SELECT_HEAD", New Dictionary(Of String, Object) From {{"@INVOICE", no()}})
        ' Open only when the head exists and POSTED reads "0". Any other value is treated as
        ' posted.
        Dim open As Boolean = head.Rows.Count > 0 AndAlso head.Rows(0)("POSTED").ToString = "0"
        ' An empty box shows no message and just clears the screen.
        If head.Rows.Count = 0 And no() <> "" Then
            MsgBox("Receiving # " & no() & " not found", MsgBoxStyle.Exclamation)
        ElseIf head.Rows.Count > 0 And Not open Then
            MsgBox("Receiving # " & no() & " is already posted", MsgBoxStyle.Exclamation)
        End If
        ' Each field is blank unless the receiving is open, so a refused number clears the last
        ' one shown.
        txtDate.Text = If(open, Format(head.Rows(0)("INVDATE"), "MM/dd/yyyy"), "")
        txtLocation.Text = If(open, head.Rows(0)("LOCATION").ToString, "")
        txtSupplier.Text = If(open, head.Rows(0)("SPCODE").ToString & " " & head.Rows(0)("SPNAME").ToString, "")
        txtType.Text = If(open, head.Rows(0)("RECEIVING_TYPE").ToString, "")
        ' A number that is not open is replaced by "", so lines are shown only for an open
        ' receiving.
        Dim lines As DataTable = dao.querySP("RECEIVING_SELECT_ITEM", New Dictionary(Of String, Object) From {{"@INVOICE", If(open, no(), "")}})
        data.DataSource = lines
        ' A null or non-numeric TOT_COST counts as 0.
        txtTotal.Text = Format(lines.Rows.Cast(Of DataRow).Sum(Function(row) Val(row("TOT_COST").ToString)), "#,##0.00")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The checks read the stored record for whatever number is in the box, whether or not it
        ' was loaded with Enter.
        If recordexist(no(), "RECEIVING", "INVOICE") = False Then
            MsgBox("Receiving # " & no() & " not found", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "RECEIVING", "INVOICE", "POSTED", "1") Then
            MsgBox("Receiving # " & no() & " is already posted", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Post receiving # " & no() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                ' The user's id and name are sent with the post.
                dao.executeSP("RECEIVING_POST", New Dictionary(Of String, Object) From {{"@INVOICE", no()}, {"@USERID", UserId}, {"@USERNAME", UserName}})
                MsgBox("Receiving posted", MsgBoxStyle.Information)
                ' Clearing and reloading blanks the screen, because the receiving is no longer
                ' open.
                txtNO.Text = ""
                LoadReceiving()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
