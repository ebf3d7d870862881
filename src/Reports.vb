''' <summary>
''' The report launcher: lists the defined reports; Generate asks the chosen report's parameters
''' with ReportParameter, whose Generate comes back to generateReport.
''' </summary>
Public Class Reports
    ''' <summary>
    ''' Shared by generateReport and Print, so both act through this one instance and the viewer CR.
    ''' </summary>
    Dim rptUtil As New ReportUtil

    Private Sub Reports_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
        Try
            ' ID is loaded but hidden because askParameters reads it from the current row to load
            ' that report's parameters.
            Data.DataSource = New BaseDao().queryRawSql("SELECT ID, CODE, REPORT_LABEL, DESCRIPTION FROM REPORTS ORDER BY REPORT_LABEL")
            Data.Columns("ID").Visible = False
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Renders into this form's viewer CR, so the result shows on the launcher rather than in the
    ''' parameter dialog.
    ''' </summary>
    Public Sub generateReport(ByVal reportFileName As String, ByVal params As Dictionary(Of String, Object))
        rptUtil.Generate(reportFileName, params, CR)
    End Sub

    Private Sub askParameters()
        ' With no current row, such as an empty list, no dialog opens.
        If Data.CurrentRow Is Nothing Then
            Exit Sub
        End If
        With ReportParameter
            .lblReportName.Text = Data.CurrentRow.Cells("REPORT_LABEL").Value.ToString
            .loadParameters(Data.CurrentRow.Cells("ID").Value)
            ' Modal, so the launcher waits until the parameter dialog closes.
            .ShowDialog()
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        askParameters()
    End Sub

    Private Sub Data_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellDoubleClick
        askParameters()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        rptUtil.printToPrinter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
