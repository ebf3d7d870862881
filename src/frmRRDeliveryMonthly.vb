''' <summary>
''' The delivery remittances of a month.
''' </summary>
Public Class frmRRDeliveryMonthly
    Dim rptUtil As New ReportUtil

    Private Sub frmRRDeliveryMonthly_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim params As New Dictionary(Of String, Object)
        ' The whole month of the picked date: from its first to its last day.
        Dim month As New Date(Date1.Value.Year, Date1.Value.Month, 1)
        params.Add("DATE1", month)
        params.Add("DATE2", month.AddMonths(1).AddDays(-1))
        rptUtil.Generate("MONTHLY_RR_DELIVERY", params, CR)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        rptUtil.printToPrinter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
