''' <summary>
''' The posted collection summaries; Preview opens the selected one in frmCSPosted, Print shows its
''' report.
''' </summary>
Public Class FrmPostedCS
    ''' <summary>
    ''' Holds the last full result of CSSELECTPOSTED, so Filter can build each search view over it
    ''' without running a new query.
    ''' </summary>
    Dim table As DataTable

    Private Sub FrmPostedCS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Sub FrmPostedCS_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Reloading on every activation picks up newly posted summaries when the user returns, and
        ' Filter applies the current search text again.
        LoadCS()
    End Sub

    Sub LoadCS()
        Try
            table = New BaseDao().querySP("CSSELECTPOSTED")
            data.DataSource = table
            Filter()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Sub Filter()
        Dim dv As New DataView(table)
        ' The '*' wildcards on both sides match the text anywhere in CSNO or SMCODE; for example,
        ' 12 finds any number containing 12.
        dv.RowFilter = "CSNO like '*" & quotErr(escapeLike(txtFind.Text.Trim)) & "*' OR SMCODE like '*" & quotErr(escapeLike(txtFind.Text.Trim)) & "*'"
        data.DataSource = dv
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        ' The table is Nothing until LoadCS first runs, so a text change before that must not
        ' build a view.
        If table IsNot Nothing Then Filter()
    End Sub

    Private Function selected() As String
        ' An empty string means no selection, and both buttons stop on it.
        If data.CurrentRow Is Nothing Then Return ""
        Return data("CSNO", data.CurrentRow.Index).Value.ToString
    End Function

    ''' <summary>
    ''' The button and a double-click on the grid share this handler, and both open the current row.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, data.CellDoubleClick
        If selected() = "" Then Return
        With frmCSPosted
            .Visible = True
            .BringToFront()
            .txtNo.Text = selected()
            .LoadHead()
            .LoadCS()
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If selected() = "" Then Return
        With frmCSReport
            .Visible = True
            .BringToFront()
            .Print(selected())
        End With
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
