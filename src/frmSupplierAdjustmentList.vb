''' <summary>
''' Saved supplier adjustments, unposted or posted; a double-click opens one in frmSupplierAdjustment.
''' </summary>
Public Class frmSupplierAdjustmentList
    Private postMode As Boolean

    ''' <summary>
    ''' Sets the flag, the title and the list in one call, whether or not Load has run yet. Load
    ''' reloads with the flag as it stands, which is False (unposted) until this is called.
    ''' </summary>
    Public Sub setPostMode(mPostMode As Boolean)
        postMode = mPostMode
        Me.Text = If(postMode, "Posted Supplier Adjustments", "Supplier Adjustments")
        loadList()
    End Sub

    Private Sub frmSupplierAdjustmentList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        loadList()
    End Sub

    Private Sub loadList()
        Data.DataSource = New SupplierAdjustmentDao().getAdjustmentList(postMode)
    End Sub

    Private Sub Data_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellDoubleClick
        ' Header-row double-clicks have RowIndex -1 and open nothing.
        If e.RowIndex < 0 Then Exit Sub
        With frmSupplierAdjustment
            ' The mode is handed over first, then the form is shown, and only then is the
            ' reference loaded. The adjustment form therefore knows whether it holds a posted
            ' record before it reads it.
            .setPosteMode(postMode)
            .Visible = True
            .BringToFront()
            .loadFromList(Data.Item("REFERENCE_NO", e.RowIndex).Value.ToString.Trim)
        End With
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
