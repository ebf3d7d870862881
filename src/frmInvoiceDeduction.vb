' MDI child form that fills a province list from AreaDao, then renders one of two
' invoice-deduction reports into the CR viewer through its single ReportUtil instance. Both report
' buttons go through generate, which differs only in the template name it passes; the print button
' acts on that same reportHelper.
Imports System.Data
Imports System.Data.SqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms

Public Class frmInvoiceDeduction
    Dim reportHelper As New ReportUtil
    Private Sub frmInvoiceDeduction_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
        loadArea()
    End Sub

    Private Sub loadArea()
        cboArea.Items.Clear()
        Try
            Dim dao As New AreaDao
            Dim dt As DataTable = dao.getAllCustomerProvince
            If (dt.Rows.Count > 0) Then
                For Each dr As DataRow In dt.Rows
                    cboArea.Items.Add(dr("PROVINCE").ToString.Trim)
                Next
            End If
        Catch ex As Exception
            ' Errors are shown to the user and swallowed, leaving the province list empty or
            ' partly filled.
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        generate("INVOICE_DEDUCTION_AGENT")
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        reportHelper.printToPrinter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        generate("INVOICE_DEDUCTION_AGENT_WEEK")
    End Sub

    Private Sub generate(ByVal template As String)
        Dim params As New Dictionary(Of String, Object)
        ' Convert.ToDateTime parses the control text with the current culture; text it cannot
        ' parse throws FormatException here, before any report is requested.
        params.Add("DATE1", Convert.ToDateTime(DateFrom.Text))
        params.Add("DATE2", Convert.ToDateTime(DateTo.Text))

        params.Add("PROVINCE", cboArea.Text)
        params.Add("USER", UserName.Trim)

        reportHelper.Generate(template, params, CR)
    End Sub
End Class
