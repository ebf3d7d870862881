Partial Public Class frmChartAccount
    ' The List button goes through ViewFactory.
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim view As GenericListView = ViewFactory.getChartAccountView
        view.Visible = True
        view.BringToFront()
    End Sub
End Class
