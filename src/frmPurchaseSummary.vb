''' <summary>
''' Purchases per supplier between two dates (Trade reports, "Purchase Summary").
''' </summary>
Public Class frmPurchaseSummary
    Dim rptUtil As New ReportUtil

    Private Sub frmPurchaseSummary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim params As New Dictionary(Of String, Object)
        ' .Date drops the pickers' time of day, so the range runs between whole dates.
        params.Add("date1", Date1.Value.Date)
        params.Add("date2", Date2.Value.Date)
        rptUtil.Generate("PURCHASE_SUMMARY", params, CR)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        rptUtil.printToPrinter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
