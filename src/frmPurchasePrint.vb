''' <summary>
''' Prints a purchase order by number (PURCHASE_ORDER template).
''' </summary>
Public Class frmPurchasePrint
    Dim rptUtil As New ReportUtil

    Private Sub frmPurchasePrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
    End Sub

    ''' <summary>
    ''' Passes the trimmed order number as the report's INVOICE parameter. The viewer shows the
    ''' result, and btnPrint sends it to the printer.
    ''' </summary>
    Public Sub Print(ByVal invoice As String)
        Dim params As New Dictionary(Of String, Object)
        params.Add("INVOICE", invoice.Trim)
        rptUtil.Generate("PURCHASE_ORDER", params, CR)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        rptUtil.printToPrinter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
