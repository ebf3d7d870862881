Partial Public Class frmCIS
    ' The List button goes through ViewFactory; F1 in the area code box opens the area search.
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim v As GenericListView = ViewFactory.getCustomerInformationView()
        v.Visible = True
        v.BringToFront()
    End Sub

    Private Sub txtAreaCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAreaCode.KeyDown
        If e.KeyCode = Keys.F1 Then
            With frmAreaCodeSearch
                .txtmode.Text = "CIS"
                .ShowDialog()
            End With
        End If
    End Sub
End Class
