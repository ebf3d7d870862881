''' <summary>
''' The debit memos of a supplier in a date range, with their items.
''' </summary>
Public Class frmDebitMemoDetails
    Dim rptUtil As New ReportUtil

    Private Sub frmDebitMemoDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
        ' Cleared first, so a second Load does not list the codes twice.
        cboSupplier.Items.Clear()
        Try
            For Each row As DataRow In New SupplierDao().getSupplierList().Rows
                cboSupplier.Items.Add(row("SPCODE").ToString.Trim)
            Next
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The list accepts typed text, so the code is checked before the report is loaded.
        If Not recordexist(cboSupplier.Text.ToUpper.Trim, "SUPPLIER", "SPCODE") Then
            MsgBox("Supplier code not found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim params As New Dictionary(Of String, Object)
        params.Add("DATE1", Date1.Value.Date)
        params.Add("DATE2", Date2.Value.Date)
        params.Add("SPCODE", cboSupplier.Text.ToUpper.Trim)
        rptUtil.Generate("DEBIT_MEMO_DETAILS", params, CR)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        rptUtil.printToPrinter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
