''' <summary>
''' The statement of account of a customer as of a date, as a statement (r1) or a letter (r2).
''' </summary>
Public Class frmstatementprint
    Dim rptUtil As New ReportUtil

    Private Sub frmstatementprint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The code is checked in CUSTOMER.CUSTCODE before any report runs, so an unknown customer
        ' leaves the viewer showing what it had.
        If Not recordexist(txtCustomer.Text.ToUpper.Trim, "CUSTOMER", "CUSTCODE") Then
            MsgBox("Customer code not found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim params As New Dictionary(Of String, Object)
        params.Add("DATE1", Date1.Value.Date)
        params.Add("CUSTCODE", txtCustomer.Text.ToUpper.Trim)
        ' r2 selects the letter layout; otherwise the statement template is used, with the same
        ' DATE1 and CUSTCODE parameters.
        rptUtil.Generate(If(r2.Checked, "STATEMENT_OF_ACCOUNT_LETTER", "STATEMENT_OF_ACCOUNT"), params, CR)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        rptUtil.printToPrinter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
