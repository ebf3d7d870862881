''' <summary>
''' The sales of an agent in a date range.
''' </summary>
Public Class frmSaleAgent
    Dim rptUtil As New ReportUtil

    Private Sub frmSaleAgent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
        ' Cleared first, so a second Load does not list the codes twice.
        cboAgent.Items.Clear()
        Try
            For Each row As DataRow In New AgentDao().getAgentList().Rows
                cboAgent.Items.Add(row("SMCODE").ToString.Trim)
            Next
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The list accepts typed text, so the code is checked before the report is loaded.
        If Not recordexist(cboAgent.Text.ToUpper.Trim, "AGENT", "SMCODE") Then
            MsgBox("Agent code not found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim params As New Dictionary(Of String, Object)
        params.Add("DATE1", Date1.Value.Date)
        params.Add("DATE2", Date2.Value.Date)
        params.Add("SMCODE", cboAgent.Text.ToUpper.Trim)
        rptUtil.Generate("SALE_PER_AGENT", params, CR)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        rptUtil.printToPrinter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
