Partial Public Class frmCustomer
    ' The List button goes through ViewFactory; F1 in the area and channel boxes opens their searches.
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The list view from ViewFactory is made visible and raised above the other MDI children.
        Dim v As GenericListView = ViewFactory.getCustomerListView()
        v.Visible = True
        v.BringToFront()
    End Sub

    Private Sub txtAreaCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAreaCode.KeyDown
        ' F1 sets txtmode to "CUSTOMER" before opening the area code search. ShowDialog keeps this
        ' form waiting until the search closes.
        If e.KeyCode = Keys.F1 Then
            With frmAreaCodeSearch
                .txtmode.Text = "CUSTOMER"
                .ShowDialog()
            End With
        End If
    End Sub

    Private Sub txtChannel_KeyDown(sender As Object, e As KeyEventArgs) Handles txtChannel.KeyDown
        ' Works the same way as the area code key, for the channel search.
        If e.KeyCode = Keys.F1 Then
            With frmChannelSearch
                .txtmode.Text = "CUSTOMER"
                .ShowDialog()
            End With
        End If
    End Sub
End Class
