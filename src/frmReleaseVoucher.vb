''' <summary>
''' Hands dt.Value to frmVoucher.releasedVoucher and then closes; Button1 closes without releasing
''' anything.
''' </summary>
Public Class frmReleaseVoucher

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        With frmVoucher
            .releasedVoucher(dt.Value)
        End With
        Me.Close()
    End Sub
End Class
