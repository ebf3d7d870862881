''' <summary>
''' Orders not yet invoiced, with their approval status; View opens the order in frmOrder.
''' </summary>
Public Class frmPending
    ''' <summary>
    ''' This holds the full list from the last load. Each search builds a new filter over this
    ''' table, so filters never stack.
    ''' </summary>
    Dim list As DataTable

    Private Sub frmPending_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        LoadList()
    End Sub

    Sub LoadList()
        Try
            list = New BaseDao().querySP("si_pendinglist")
            data.DataSource = list
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        Dim dv As New DataView(list)
        ' The typed text goes through escapeLike and then quotErr before it is placed inside the
        ' quoted LIKE patterns below.
        Dim find As String = quotErr(escapeLike(txtFind.Text.Trim))
        dv.RowFilter = String.Format("INVOICE LIKE '*{0}*' OR CUSTCODE LIKE '*{0}*' OR CUSTNAME LIKE '*{0}*'", find)
        data.DataSource = dv
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Reloading binds the grid to the unfiltered list again, even if txtFind still holds text.
        LoadList()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click, data.CellDoubleClick
        If data.CurrentCell Is Nothing Then Exit Sub
        With frmOrder
            .setMode("All")
            .Visible = True
            .BringToFront()
            ' The invoice number of the grid's current row is written into frmOrder before
            ' LoadHead is called.
            .txtInvoiceNo.Text = data(data.Columns("INVOICE").Index, data.CurrentCell.RowIndex).Value.ToString.Trim
            .LoadHead()
        End With
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
