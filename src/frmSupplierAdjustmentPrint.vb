''' <summary>
''' Prints a supplier adjustment by reference number (SUPPLIER_ADJUSTMENT template).
''' </summary>
Public Class frmSupplierAdjustmentPrint
    Dim rptUtil As New ReportUtil

    Private Sub frmSupplierAdjustmentPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
    End Sub

    ''' <summary>
    ''' Other screens call this to fill the viewer for one reference. The number is trimmed before
    ''' it goes to the report.
    ''' </summary>
    Public Sub Print(ByVal refNo As String)
        Dim params As New Dictionary(Of String, Object)
        params.Add("REFERENCE_NO", refNo.Trim)
        rptUtil.Generate("SUPPLIER_ADJUSTMENT", params, CR)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Printing uses the same ReportUtil field that Print filled.
        rptUtil.printToPrinter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
