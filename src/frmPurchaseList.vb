''' <summary>
''' Saved purchase orders, open or posted; a double-click opens one in frmPurchase.
''' </summary>
Public Class frmPurchaseList
    ''' <summary>
    ''' Chooses between the posted and the open query in loadList. It is False until setPostMode is
    ''' called, so a list opened directly shows open orders.
    ''' </summary>
    Private postMode As Boolean
    Private dao As New PurchaseDao

    ''' <summary>
    ''' Stores the mode, retitles the window and reloads at once, so calling it on an open list
    ''' refreshes it.
    ''' </summary>
    Public Sub setPostMode(mPostMode As Boolean)
        postMode = mPostMode
        Me.Text = If(postMode, "Posted Purchase Orders", "Purchase Orders")
        loadList()
    End Sub

    Private Sub frmPurchaseList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        loadList()
    End Sub

    Private Sub loadList()
        Try
            ' One of two DAO queries, picked by the mode.
            Data.DataSource = If(postMode, dao.getPostedPurchaseList(), dao.getPurchaseList())
        Catch ex As Exception
            MsgBox("Error loading purchase orders. " + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Data_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellDoubleClick
        ' RowIndex -1 is the header row, which has no order.
        If e.RowIndex < 0 Then Exit Sub
        With frmPurchase
            .Visible = True
            .BringToFront()
            ' The trimmed INVOICE value is the key frmPurchase loads by. Unlike the adjustment
            ' list, no mode is passed on here.
            .loadFromList(Data.Item("INVOICE", e.RowIndex).Value.ToString.Trim)
        End With
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
