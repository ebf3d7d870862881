''' <summary>
''' The posted debit memos; View opens the selected one in frmDMPosted.
''' </summary>
Public Class frmDMPostedView
    ''' <summary>
    ''' Holds the last list of posted memos. Typing into the find box filters this table in memory
    ''' without querying again.
    ''' </summary>
    Dim table As DataTable

    Private Sub frmDMPostedView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    ''' <summary>
    ''' Reloads each time the window is activated, so a memo posted or reopened in another window
    ''' appears or disappears on return.
    ''' </summary>
    Private Sub frmDMPostedView_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        LoadList()
    End Sub

    Sub LoadList()
        Try
            table = New BaseDao().querySP("DM_LIST", New Dictionary(Of String, Object) From {{"@POSTED", "1"}})
            Filter()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Sub Filter()
        ' The find text is escaped with escapeLike and then quotErr before it goes into the
        ' filter. The '*text*' pattern matches the text anywhere in the four columns.
        Dim find As String = quotErr(escapeLike(txtFind.Text.Trim))
        Dim dv As New DataView(table)
        dv.RowFilter = "INVOICE like '*" & find & "*' OR DMNO like '*" & find & "*' OR SPCODE like '*" & find & "*' OR SPNAME like '*" & find & "*'"
        data.DataSource = dv
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        ' The table is Nothing before the first successful load, so filtering waits until then.
        If table IsNot Nothing Then Filter()
    End Sub

    Private Function selected() As String
        ' Returns an empty string when the grid has no current row, and the View handler below
        ' then does nothing.
        If data.CurrentRow Is Nothing Then Return ""
        Return data.CurrentRow.Cells("INVOICE").Value.ToString
    End Function

    ''' <summary>
    ''' Handles both the View button and a double-click. It fills the reference and calls loadDM
    ''' directly, just as pressing Enter would.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, data.CellDoubleClick
        If selected() = "" Then Return
        With frmDMPosted
            .Visible = True
            .BringToFront()
            .txtNo.Text = selected()
            .loadDM()
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
