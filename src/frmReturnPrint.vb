''' <summary>
''' The return slip (CR_Template\RETURNS.rpt) of one return, by invoice number.
''' </summary>
Public Class frmReturnPrint
    ''' <summary>
    ''' Kept for the life of the form, so Button1 prints the last report Print generated.
    ''' </summary>
    Dim report As New ReportUtil

    Private Sub frmReturnPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
    End Sub

    Public Sub Print(ByVal invoice As String)
        ' The report takes a single INVOICE parameter, the trimmed invoice number.
        report.Generate("RETURNS", New Dictionary(Of String, Object) From {{"INVOICE", invoice.Trim}}, CR)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        report.printToPrinter()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
