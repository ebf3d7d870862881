''' <summary>
''' A posted stock transfer, read only: type its number and press Enter.
''' </summary>
Public Class frmStockTransferPosted
    ''' <summary>
    ''' The one BaseDao instance serves both the head and the item query on every lookup.
    ''' </summary>
    Dim dao As New BaseDao

    Private Sub frmStockTransferPosted_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        ' Enter in the number box is the only thing that loads a transfer.
        If e.KeyCode = Keys.Enter Then LoadItem()
    End Sub

    Public Sub LoadItem()
        Dim no As String = txtNo.Text.ToUpper.Trim
        Dim head As DataTable = dao.querySP("STOCK_TRANSFER_SELECT_HEAD", New Dictionary(Of String, Object) From {{"@REFERENCE", no}})
        ' A missing header row and a header whose POSTED column is not "1" both count as not
        ' posted, so an unposted transfer is never shown here.
        Dim posted As Boolean = head.Rows.Count > 0 AndAlso head.Rows(0)("POSTED").ToString = "1"
        ' An empty number clears the form without a message.
        If no <> "" And Not posted Then MsgBox("No posted stock transfer # " & no, MsgBoxStyle.Exclamation)
        txtDate.Text = If(posted, Format(head.Rows(0)("TRANSFER_DATE"), "MM/dd/yyyy"), "")
        txtFrom.Text = If(posted, head.Rows(0)("FROM_LOCATION").ToString, "")
        txtTo.Text = If(posted, head.Rows(0)("TO_LOCATION").ToString, "")
        txtType.Text = If(posted, head.Rows(0)("STOCK_TYPE").ToString, "")
        txtRemarks.Text = If(posted, head.Rows(0)("REMARKS").ToString, "")
        ' When the number is not posted the item query runs with an empty reference, so the grid
        ' is replaced instead of keeping the lines of the transfer shown before.
        data.DataSource = dao.querySP("STOCK_TRANSFER_SELECT_ITEM", New Dictionary(Of String, Object) From {{"@REFERENCE", If(posted, no, "")}})
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
