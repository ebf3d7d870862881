''' <summary>
''' Payables of every company per supplier as of a cutoff date, with their total.
''' </summary>
Public Class frmPayableAllCompany
    Private Sub frmPayableAllCompany_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim t As DataTable = New Payables().getAllPayables(Date1.Value.Date.ToString)
            Data.DataSource = t
            txtTotal.Text = Format(Val(t.Compute("SUM(PAYABLE)", "").ToString), "#,##0.00")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
