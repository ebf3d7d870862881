''' <summary>
''' Posted purchase book batches, one row each; a double-click opens the batch in frmPurchaseAdjustmentSummary in post
''' mode, where it is printed or reopened.
''' </summary>
Public Class frmPurchaseAdjustmentPosted

    Private Sub frmPurchaseAdjustmentPosted_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    ''' <summary>
    ''' Fires on both show and hide. Hiding skips the query, and each showing reloads the batches,
    ''' so batches posted while the form was hidden appear.
    ''' </summary>
    Private Sub frmPurchaseAdjustmentPosted_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Try
            Data.DataSource = New PurchaseBookDao().getPostedPurchaseBookSummary()
        Catch ex As Exception
            MsgBox("Error loading posted batches. " + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Data_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellDoubleClick
        ' A double-click on the header row (RowIndex -1) has no batch to open.
        If e.RowIndex < 0 Then Exit Sub
        With frmPurchaseAdjustmentSummary
            .setPostMode(True)
            .Visible = True
            .BringToFront()
            ' A batch is identified by three values of the row: batch number, supplier code and
            ' invoice date. The date is passed as the grid's text, untrimmed.
            .loadFromList(Data.Item("POST_BATCH", e.RowIndex).Value.ToString.Trim, Data.Item("SPCODE", e.RowIndex).Value.ToString.Trim,
                          Data.Item("INVDATE", e.RowIndex).Value.ToString)
        End With
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
