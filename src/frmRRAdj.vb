''' <summary>
''' Adds an adjustment line (adjustment code and amount) to the remittance for the invoice of
''' frmRR's selected row. Browse opens frmAdjSearch, which writes the code into txtAdjno.
''' </summary>
Public Class frmRRAdj

    Private Sub frmRRAdj_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reads frmRR's current row, which Button5 has checked holds an invoice.
        txtInvoice.Text = frmRR.data("INVOICE", frmRR.data.CurrentRow.Index).Value.ToString
        txtAdjno.Text = ""
        txtAmount.Text = ""
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The mode is set before the modal search opens, so the search sees it when it shows.
        frmAdjSearch.txtmode.Text = "RR"
        frmAdjSearch.ShowDialog()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The code must exist in ADJ and the amount must be numeric, so the CDec below gets a
        ' number.
        If recordexist(txtAdjno.Text.ToUpper.Trim, "ADJ", "ADJNO") = False Then
            MsgBox("Adjustment code not found", MsgBoxStyle.Exclamation)
            txtAdjno.Focus()
        ElseIf IsNumeric(txtAmount.Text) = False Then
            MsgBox("Amount needs to be a number", MsgBoxStyle.Exclamation)
            txtAmount.Focus()
        Else
            ' Builds the new row from the DataTable behind frmRR's selected row, copying the
            ' invoice and customer fields. The row lands in frmRR's table and is saved with the
            ' other lines. It has no NUM until saved, so it cannot be voided before that.
            Dim source As DataRow = CType(frmRR.data.CurrentRow.DataBoundItem, DataRowView).Row
            Dim row As DataRow = source.Table.NewRow
            For Each col As String In {"INVOICE", "CUSTCODE", "CUSTNAME"}
                row(col) = source(col)
            Next
            row("ADJNO") = txtAdjno.Text.ToUpper.Trim
            row("AMOUNT") = CDec(txtAmount.Text)
            source.Table.Rows.Add(row)
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
