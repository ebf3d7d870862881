''' <summary>
''' The inventory of all suppliers for a stock type (GOOD or BAD).
''' </summary>
Public Class frmInventoryReportSMRY
    Dim rptUtil As New ReportUtil

    Private Sub frmInventoryReportSMRY_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
        ' Cleared first, so a second Load does not list the codes twice.
        cboType.Items.Clear()
        Try
            For Each row As DataRow In New BaseDao().queryRawSql("SELECT TEXT FROM STOCKTYPE ORDER BY IDNO").Rows
                cboType.Items.Add(row("TEXT").ToString.Trim)
            Next
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The list accepts typed text, so the code is checked before the report is loaded.
        If Not recordexist(cboType.Text.ToUpper.Trim, "STOCKTYPE", "TEXT") Then
            MsgBox("Stock type not found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim params As New Dictionary(Of String, Object)
        ' Only GOOD picks the good-stock template; every other stock type gets the bad one.
        rptUtil.Generate(If(cboType.Text.ToUpper.Trim = "GOOD", "INVENTORY_GOOD_SUMMARY", "INVENTORY_BAD_SUMMARY"), params, CR)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        rptUtil.printToPrinter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
