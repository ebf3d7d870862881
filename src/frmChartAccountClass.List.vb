Partial Public Class frmChartAccountClass
    ' The List button goes through ViewFactory.
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' ViewFactory supplies the list view, which is shown and brought to the front rather than
        ' opened as a dialog.
        Dim listView As GenericListView = ViewFactory.getChartAccountClassView()
        listView.Visible = True
        listView.BringToFront()
    End Sub
End Class
