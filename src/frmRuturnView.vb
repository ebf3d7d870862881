''' <summary>
''' The returns not yet posted; View opens the selected one in frmReturn to change it.
''' </summary>
Public Class frmRuturnView
    Dim table As DataTable

    Private Sub frmRuturnView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    ''' <summary>
    ''' The list is reloaded on every activation, so it is read fresh each time the window comes to
    ''' the front.
    ''' </summary>
    Private Sub frmRuturnView_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        LoadList()
    End Sub

    Sub LoadList()
        Try
            ' The "0" for @POSTED limits the list to returns not yet posted.
            table = New BaseDao().querySP("RETURN_LIST", New Dictionary(Of String, Object) From {{"@POSTED", "0"}})
            Filter()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Sub Filter()
        ' The typed text goes between * wildcards in the RowFilter, so "A1" matches an invoice
        ' "XA12" or any of the three other columns that contain it.
        Dim find As String = quotErr(escapeLike(txtFind.Text.Trim))
        Dim dv As New DataView(table)
        dv.RowFilter = "INVOICE like '*" & find & "*' OR CUSTCODE like '*" & find & "*' OR CUSTNAME like '*" & find & "*' OR SMCODE like '*" & find & "*'"
        data.DataSource = dv
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        ' table stays Nothing until the first LoadList, and the filter needs a table.
        If table IsNot Nothing Then Filter()
    End Sub

    Private Function selected() As String
        ' An empty string means no row is selected, and callers return on it.
        If data.CurrentRow Is Nothing Then Return ""
        Return data.CurrentRow.Cells("INVOICE").Value.ToString
    End Function

    ''' <summary>
    ''' The invoice number is set before the frmReturn loads run, and the box is locked only after
    ''' them.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, data.CellDoubleClick
        If selected() = "" Then Return
        With frmReturn
            .Visible = True
            .BringToFront()
            .txtInvoiceNo.Text = selected()
            .LoadUpdate()
            .LoadItem()
            .txtInvoiceNo.Enabled = False
            .TotalCost()
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
