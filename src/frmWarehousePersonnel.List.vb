Partial Public Class frmWarehousePersonnel
    ' The List button goes through ViewFactory.
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim v As GenericListView = ViewFactory.getPersonnelView()
        v.Visible = True
        v.BringToFront()
    End Sub
End Class
