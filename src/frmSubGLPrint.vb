''' <summary>
''' The subsidiary ledger of a customer in a date range.
''' </summary>
Public Class frmSubGLPrint
    Dim rptUtil As New ReportUtil

    Private Sub frmSubGLPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ' The viewer is prepared on Load, before Generate is ever called on it.
        ReportUtil.FormatViewer(CR)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The customer box is free text, so the code is checked against CUSTOMER.CUSTCODE first.
        ' It is upper-cased and trimmed exactly as it is passed to the report, and an unknown code
        ' stops before the report is generated.
        If Not recordexist(txtCustomer.Text.ToUpper.Trim, "CUSTOMER", "CUSTCODE") Then
            MsgBox("Customer code not found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim params As New Dictionary(Of String, Object)
        ' The time of day is cut from both pickers, so the report gets two midnight dates.
        params.Add("DATE1", Date1.Value.Date)
        params.Add("DATE2", Date2.Value.Date)
        params.Add("CUSTCODE", txtCustomer.Text.ToUpper.Trim)
        rptUtil.Generate("SUBSIDIARY_LEDGER", params, CR)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' The printer gets the report through the same ReportUtil field that Generate filled.
        rptUtil.printToPrinter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
