''' <summary>
''' Changes the delivery (receiving) date of the purchase book entries of one supplier invoice.
''' </summary>
Public Class frmUpdateReceivingDate
    Dim dao As New PurchaseBookDao

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        findInvoice()
    End Sub

    Private Function findInvoice() As Boolean
        Try
            Dim dt As DataTable = dao.getPurchaseBookWithSPInvoice(txtInvoice.Text.Trim.ToUpper)
            Data.DataSource = dt
            If dt.Rows.Count = 0 Then
                MsgBox("Supplier invoice not found.", MsgBoxStyle.Exclamation)
                Return False
            End If
            If Not IsDBNull(dt.Rows(0)("RECEIVING_DATE")) Then dtDate.Value = dt.Rows(0)("RECEIVING_DATE")
            Return True
        Catch ex As Exception
            MsgBox("Error loading purchase book. " + ex.Message, MsgBoxStyle.Critical)
        End Try
        Return False
    End Function

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        ' The picked date is kept before the entries are looked up again, which shows their stored date.
        Dim delDate As Date = dtDate.Value
        If Not findInvoice() Then Exit Sub
        Try
            dao.updateDeliveryDate(txtInvoice.Text.Trim.ToUpper, Format(delDate, "yyyy-MM-dd"))
            findInvoice()
            MsgBox("Delivery date updated.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Error updating delivery date. " + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
