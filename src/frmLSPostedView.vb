''' <summary>
''' The posted loading summaries; View opens the selected one in frmLSPosted.
''' </summary>
Public Class frmLSPostedView
    ''' <summary>
    ''' Filled by LoadList and read by Filter; it stays Nothing until the first load succeeds.
    ''' </summary>
    Dim table As DataTable

    Private Sub frmLSPostedView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Sub frmLSPostedView_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires each time the form comes back to the front, so the list is queried
        ' again, for example after returning from frmLSPosted.
        LoadList()
    End Sub

    Sub LoadList()
        Try
            table = New BaseDao().querySP("LS001_LIST_POSTED")
            Filter()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Sub Filter()
        Dim find As String = quotErr(escapeLike(txtFind.Text.Trim))
        Dim dv As New DataView(table)
        ' The '*' on both sides makes each test a contains-match, so typing 12 keeps any row whose
        ' LSNO, DRIVERCODE, DRIVERNAME or PLATE_NO contains 12.
        dv.RowFilter = "LSNO like '*" & find & "*' OR DRIVERCODE like '*" & find & "*' OR DRIVERNAME like '*" & find & "*' OR PLATE_NO like '*" & find & "*'"
        data.DataSource = dv
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        ' The guard skips filtering before the first load has filled table.
        If table IsNot Nothing Then Filter()
    End Sub

    Private Function selected() As String
        If data.CurrentRow Is Nothing Then Return ""
        Return data.CurrentRow.Cells("LSNO").Value.ToString
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, data.CellDoubleClick
        ' A View click and a grid double-click both land here; with no current row, nothing opens.
        If selected() = "" Then Return
        With frmLSPosted
            .Visible = True
            .BringToFront()
            .txtNo.Text = selected()
            .loadLS()
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
