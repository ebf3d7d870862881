''' <summary>
''' One supplier's receivable adjustment lines, with their total (DEBIT less CREDIT).
''' </summary>
Public Class frmReceivableDetails
    Private Sub frmReceivableDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        With cboSupplier
            ' The list shows supplier names, while SelectedValue carries the supplier code used
            ' for the query.
            .DataSource = New SupplierDao().getSupplierList
            .DisplayMember = "SPNAME"
            .ValueMember = "SPCODE"
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim t As DataTable = New SupplierAdjustmentDao().getARDetails(cboSupplier.SelectedValue)
            Data.DataSource = t
            ' When no row matches a filter, SUM gives DBNull; ToString turns it into "" and Val
            ' into 0. A supplier with only debits therefore still gets a total. Any TYPE other
            ' than CREDIT counts as a debit. For example, DEBIT 500 and CREDIT 120 give "380.00".
            txtTotal.Text = Format(Val(t.Compute("SUM(AMOUNT)", "TYPE <> 'CREDIT'").ToString) - Val(t.Compute("SUM(AMOUNT)", "TYPE = 'CREDIT'").ToString), "#,##0.00")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
