''' <summary>
''' The invoices a driver returned (CR_Template\RETURN_INVOICE.rpt), by reference number.
''' </summary>
Public Class frmReturnInvoicePrint
    ''' <summary>
    ''' Kept for the life of the form, so Button1 prints the last report Print generated.
    ''' </summary>
    Dim report As New ReportUtil

    Private Sub frmReturnInvoicePrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
    End Sub

    Public Sub Print(ByVal idno As String)
        ' The report takes a single IDNO parameter, the trimmed reference number.
        report.Generate("RETURN_INVOICE", New Dictionary(Of String, Object) From {{"IDNO", idno.Trim}}, CR)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        report.printToPrinter()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
