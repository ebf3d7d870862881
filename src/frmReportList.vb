''' <summary>
''' The report definitions (REPORTS); New and Open edit them in frmReportItem.
''' </summary>
Public Class frmReportList

    Private Sub frmReportList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    ''' <summary>Reloaded on every activation, so a report saved in frmReportItem shows on return.</summary>
    Private Sub frmReportList_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        LoadList()
    End Sub

    Public Sub LoadList()
        Try
            Data.DataSource = New BaseDao().queryRawSql("SELECT ID, CODE, REPORT_LABEL, REPORT_FILE_NAME, DESCRIPTION, SYSTEM_REQUIRED FROM REPORTS ORDER BY CODE")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub openReport(ByVal id As Integer)
        With frmReportItem
            .Visible = True
            .BringToFront()
            .loadUpdate(id)
        End With
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' frmReportItem's own New loads report 0 (no row) and blanks the code.
        With frmReportItem
            .Visible = True
            .BringToFront()
            .Button3.PerformClick()
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Data.CurrentRow IsNot Nothing Then
            openReport(Data.CurrentRow.Cells("ID").Value)
        End If
    End Sub

    Private Sub Data_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellDoubleClick
        Button2.PerformClick()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
