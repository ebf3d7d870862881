''' <summary>
''' The posted delivery receivings; View opens the selected one in frmReceivingPosted.
''' </summary>
Public Class frmReceivingPostView
    Private Sub frmReceivingPostView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ' The list is filled as soon as the form opens.
        refreshList()
    End Sub

    Public Sub refreshList()
        ' "1" lists posted receivings. frmReceivingView passes "0" for unposted ones.
        dataHead.DataSource = New BaseDao().querySP("RECEIVING_LIST", New Dictionary(Of String, Object) From {{"@POSTED", "1"}})
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        refreshList()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Without a selected row there is no invoice to open.
        If dataHead.CurrentRow Is Nothing Then
            MsgBox("No selected record", MsgBoxStyle.Exclamation)
            Return
        End If
        With frmReceivingPosted
            .Visible = True
            .BringToFront()
            ' The number goes into the viewer's box first, because loadhead and LoadItem both read
            ' it from there.
            .txtNo.Text = dataHead("INVOICE", dataHead.CurrentRow.Index).Value.ToString
            ' Each of the two loads checks the posted state again on its own.
            .loadhead()
            .LoadItem()
        End With
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
