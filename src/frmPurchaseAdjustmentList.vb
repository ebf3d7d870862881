''' <summary>
''' Purchase book entries, open or posted; a double-click opens one in frmPurchaseAdjustment.
''' </summary>
Public Class frmPurchaseAdjustmentList
    ''' <summary>
    ''' Chooses which entries loadList asks PurchaseBookDao for. It defaults to False, so a list
    ''' opened without setPostMode shows the open entries. The same value is handed to
    ''' frmPurchaseAdjustment when a row is opened, so the entry opens in the list's mode.
    ''' </summary>
    Private postMode As Boolean

    ''' <summary>
    ''' Stores the mode, retitles the window and reloads right away, so calling it on a list that is
    ''' already open refreshes it in place.
    ''' </summary>
    Public Sub setPostMode(mPostMode As Boolean)
        postMode = mPostMode
        Me.Text = If(postMode, "Posted Purchase Book Entries", "Purchase Book Entries")
        loadList()
    End Sub

    Private Sub frmPurchaseAdjustmentList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        loadList()
    End Sub

    Private Sub loadList()
        Try
            Data.DataSource = New PurchaseBookDao().getPurchaseBookList(postMode)
        Catch ex As Exception
            MsgBox("Error loading purchase book entries. " + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Data_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellDoubleClick
        ' RowIndex is -1 for the column header row, which has no entry to open.
        If e.RowIndex < 0 Then Exit Sub
        With frmPurchaseAdjustment
            ' The mode is set before loadFromList runs, so it is already in place when the entry
            ' is loaded.
            .setPostMode(postMode)
            .Visible = True
            .BringToFront()
            .loadFromList(Data.Item("REFERENCE_NO", e.RowIndex).Value.ToString.Trim)
        End With
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
