''' <summary>
''' Supplier adjustment lines of every supplier over a date range (SUPPLIER_ADJUSTMENT_DETAILS template).
''' </summary>
Public Class frmSupplierAdjustmentDetails
    Dim rptUtil As New ReportUtil

    Private Sub frmSupplierAdjustmentDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ' The viewer is prepared once on Load.
        ReportUtil.FormatViewer(CR)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim params As New Dictionary(Of String, Object)
        ' Only the two dates go to the report, each cut to midnight, and there is no supplier
        ' filter.
        params.Add("DATE1", Date1.Value.Date)
        params.Add("DATE2", Date2.Value.Date)
        rptUtil.Generate("SUPPLIER_ADJUSTMENT_DETAILS", params, CR)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        rptUtil.printToPrinter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
