''' <summary>
''' The unpaid invoices of one supplier for one company, with their total.
''' </summary>
Public Class frmPayablePerCompanyDetail
    Private Sub frmPayablePerCompanyDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        With cboCompany
            .DataSource = New CompanyDao().getAllCompany
            .DisplayMember = "NAME"
            .ValueMember = "IDNO"
        End With
        With cboSupplier
            ' Suppliers are keyed by SPCODE, so Button2 passes a supplier code here, while the
            ' company box passes its IDNO.
            .DataSource = New SupplierDao().getSupplierList
            .DisplayMember = "SPNAME"
            .ValueMember = "SPCODE"
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim t As DataTable = New SupplierAdjustmentDao().getAPDetails(cboCompany.SelectedValue, cboSupplier.SelectedValue)
            Data.DataSource = t
            ' The total adds up the PAYABLE column of the returned invoices. With no rows the sum
            ' is DBNull, which Val turns into 0, shown as 0.00.
            txtTotal.Text = Format(Val(t.Compute("SUM(PAYABLE)", "").ToString), "#,##0.00")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
