''' <summary>
''' Invoices of a date range with the items of the current one, like frmBrowseReturn. View opens the
''' invoice read only in frmInv.
''' </summary>
Public Class frmBrowseInvoice
    Dim head As DataTable

    Private Sub frmBrowseInvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = frmMain
        searchHead()
    End Sub

    Sub searchHead()
        Try
            Dim p As New Dictionary(Of String, Object)
            p.Add("@date1", Format(date1.Value, "yyyy-MM-dd"))
            p.Add("@date2", Format(date2.Value, "yyyy-MM-dd"))
            head = New BaseDao().querySP("BROWSEINVOICEHEAD", p)
            dataHead.DataSource = head
            LoadItem()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Function currentInvoice() As String
        Return dataHead(dataHead.Columns("INVOICE").Index, dataHead.CurrentCell.RowIndex).Value.ToString.Trim
    End Function

    Sub LoadItem()
        Try
            Dim p As New Dictionary(Of String, Object)
            p.Add("@INVOICE", If(dataHead.RowCount = 0 OrElse dataHead.CurrentCell Is Nothing, "", currentInvoice()))
            dataItem.DataSource = New BaseDao().querySP("INVOICE_VIEW_ITEM", p)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub dataHead_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dataHead.CellEnter
        LoadItem()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        searchHead()
    End Sub

    ''' <summary>
    ''' Columns are tried in order: invoice, customer code, customer name, agent; the first with a
    ''' match wins.
    ''' </summary>
    Sub Filter()
        Try
            Dim dv As New DataView(head)
            ' Wildcards and brackets typed by the user are matched as plain characters.
            Dim find As String = quotErr(escapeLike(txtFind.Text.Trim))
            For Each column As String In {"INVOICE", "CUSTCODE", "CUSTNAME", "SMCODE"}
                dv.RowFilter = column & " LIKE '*" & find & "*'"
                If dv.Count > 0 Then Exit For
            Next
            dataHead.DataSource = dv
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        Filter()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If dataHead.RowCount = 0 Then Exit Sub
        With frmInv
            .txtNo.Text = currentInvoice()
            .Visible = True
            .BringToFront()
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
