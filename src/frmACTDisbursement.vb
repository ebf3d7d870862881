''' <summary>
''' Disbursements from one bank over a date range, with their total.
''' </summary>
Public Class frmACTDisbursement
    Private Sub frmACTDisbursement_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        With cboBank
            ' The bank names are shown, while the selected CODE is what getDisbursement receives.
            .DataSource = New BankDao().getNonCustomerBankList
            .DisplayMember = "NAME"
            .ValueMember = "CODE"
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ' Each date is cut to its day, then passed as text with a midnight time in the current
            ' culture's format.
            Dim t As DataTable = New Payables().getDisbursement(Date1.Value.Date.ToString, Date2.Value.Date.ToString, cboBank.SelectedValue)
            Data.DataSource = t
            ' On no rows SUM gives DBNull; ToString makes it empty and Val turns that to 0, so the
            ' total shows 0.00.
            txtTotal.Text = Format(Val(t.Compute("SUM(AMOUNT)", "").ToString), "#,##0.00")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
