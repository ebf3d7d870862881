''' <summary>
''' Supplier adjustments of one supplier over a date range (SUPPLIER_ADJUSTMENT_PER_SUPPLIER template).
''' </summary>
Public Class frmAdjustmentsDetails
    Dim rptUtil As New ReportUtil

    Private Sub frmAdjustmentsDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
        ' The combo shows supplier names, but its SelectedValue is the supplier code, and that
        ' code is what the report receives.
        With cboSupplier
            .DataSource = New SupplierDao().getSupplierList
            .DisplayMember = "SPNAME"
            .ValueMember = "SPCODE"
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim params As New Dictionary(Of String, Object)
        params.Add("DATE1", Date1.Value.Date)
        params.Add("DATE2", Date2.Value.Date)
        ' SelectedValue is Nothing when no supplier is selected, for example when the supplier
        ' list is empty, and that Nothing is what the report parameter receives.
        params.Add("SPCODE", cboSupplier.SelectedValue)
        rptUtil.Generate("SUPPLIER_ADJUSTMENT_PER_SUPPLIER", params, CR)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        rptUtil.printToPrinter()
    End Sub

    ''' <summary>
    ''' Closing drops the form's report utility, along with any report it holds.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
