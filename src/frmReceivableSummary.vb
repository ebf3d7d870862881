''' <summary>
''' Receivables from suppliers (posted adjustments not yet on a voucher), per supplier, with their total.
''' </summary>
Public Class frmReceivableSummary
    Private Sub frmReceivableSummary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim t As DataTable = New SupplierAdjustmentDao().getARSummary
            Data.DataSource = t
            txtTotal.Text = Format(Val(t.Compute("SUM(BALANCE)", "").ToString), "#,##0.00")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
