''' <summary>
''' The spoilages not yet posted; View opens the selected one in frmSpoilage to change it.
''' </summary>
Public Class frmSpoilageView
    Dim table As DataTable

    Private Sub frmSpoilageView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Sub frmSpoilageView_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        LoadList()
    End Sub

    Sub LoadList()
        Try
            table = New BaseDao().querySP("SPOILAGE_LIST", New Dictionary(Of String, Object) From {{"@POSTED", "0"}})
            Filter()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Sub Filter()
        Dim find As String = quotErr(escapeLike(txtFind.Text.Trim))
        Dim dv As New DataView(table)
        dv.RowFilter = "INVOICE like '*" & find & "*' OR FORMNO like '*" & find & "*' OR PREPAREDBY like '*" & find & "*' OR RECEIVEBY like '*" & find & "*'"
        data.DataSource = dv
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        If table IsNot Nothing Then Filter()
    End Sub

    Private Function selected() As String
        If data.CurrentRow Is Nothing Then Return ""
        Return data.CurrentRow.Cells("INVOICE").Value.ToString
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, data.CellDoubleClick
        If selected() = "" Then Return
        With frmSpoilage
            .Visible = True
            .BringToFront()
            .txtNo.Text = selected()
            .loadSpoilage()
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
