''' <summary>
''' Asks how to post the record of the screen named by txtMode: Post only, or Post and Print.
''' </summary>
Public Class frmPostPrint

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        Select Case txtMode.Text
            Case "RETURNINVOICE"
                If RPost.Checked Then
                    frmReturnInvoice.Post()
                ElseIf RPostPrint.Checked Then
                    frmReturnInvoice.PostPrint()
                End If
            Case "SUPPLIER_ADJUSTMENTS"
                If RPost.Checked Then
                    frmSupplierAdjustment.post()
                ElseIf RPostPrint.Checked Then
                    frmSupplierAdjustment.postPrint()
                End If
        End Select
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
