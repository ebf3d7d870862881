Partial Public Class frmChartAccountType
    ' The List button goes through ViewFactory.
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The view comes from ViewFactory and is shown and brought to the front, not opened
        ' modally.
        Dim listview As GenericListView = ViewFactory.getChartAccountTypeView()
        listview.Visible = True
        listview.BringToFront()
    End Sub
End Class
