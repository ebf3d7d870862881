''' <summary>
''' Asks for a release date and passes the picked DateTimePicker1 value to
''' frmAccDisbursement.prepareRelease before closing; Button1 closes without releasing.
''' </summary>
Public Class frmDisbursementReleaseDialog
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim rDate = DateTimePicker1.Value
        With frmAccDisbursement
            .prepareRelease(rDate)
        End With
        Me.Close()
    End Sub
End Class
