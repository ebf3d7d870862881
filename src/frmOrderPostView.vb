''' <summary>
''' The posted invoices (POSTEDINVOICESELECT, as frmPostedInv lists them); View opens one in
''' frmorderPost.
''' </summary>
Public Class frmOrderPostView
    Dim list As DataTable

    Private Sub frmOrderPostView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        Try
            ' querySP runs the procedure with no parameters, and the whole result is kept in list
            ' so that txtFind can filter it in memory without going back to the database.
            list = New BaseDao().querySP("POSTEDINVOICESELECT")
            data.DataSource = list
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        Dim dv As New DataView(list)
        Dim find As String = quotErr(escapeLike(txtFind.Text.Trim))
        ' Each keystroke builds a new view over the full list, so filters never stack. The
        ' surrounding * wildcards make this a contains match on any of the three columns.
        dv.RowFilter = String.Format("INVOICE LIKE '*{0}*' OR CUSTCODE LIKE '*{0}*' OR CUSTNAME LIKE '*{0}*'", find)
        data.DataSource = dv
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, data.CellDoubleClick
        If data.CurrentCell Is Nothing Then Exit Sub
        With frmorderPost
            .Visible = True
            .BringToFront()
            ' The invoice is taken by column name from the grid's current row, which follows
            ' whatever view is bound. txtNo must be set before LoadInvoice runs.
            .txtNo.Text = data(data.Columns("INVOICE").Index, data.CurrentCell.RowIndex).Value.ToString.Trim
            .LoadInvoice()
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
