''' <summary>
''' Posts a saved debit memo inside one transaction (DMDao.postDM): its quantities leave the stock
''' it names, with the checker, approver, remark and discount.
''' </summary>
Public Class frmDMPost
    ''' <summary>
    ''' Used for the DM_HEAD and DM_ITEMS stored procedure reads.
    ''' </summary>
    Dim dao As New BaseDao

    Private Sub frmDMPost_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Function no() As String
        ' The reference is uppercased and trimmed, so every lookup ignores case and spaces.
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter Then loadDM()
    End Sub

    Public Sub loadDM()
        Dim head As DataTable = dao.querySP("DM_HEAD", New Dictionary(Of String, Object) From {{"@INVOICE", no()}})
        ' Cleared first, so a reference with no head row leaves the info box empty.
        txtInfo.Text = ""
        If head.Rows.Count > 0 Then
            With head.Rows(0)
                ' " / POSTED" is appended only when the POSTED column reads "1".
                txtInfo.Text = "DM " & .Item("DMNO") & " / " & .Item("SPCODE") & " " & .Item("SPNAME") & " / " & .Item("STOCK_TYPE") &
                    " stock / " & Format(.Item("DMDATE"), "MM/dd/yyyy") & If(.Item("POSTED").ToString = "1", " / POSTED", "")
            End With
        End If
        ' The lines are queried even when no head row came back. The total is computed from the
        ' grid.
        data.DataSource = dao.querySP("DM_ITEMS", New Dictionary(Of String, Object) From {{"@INVOICE", no()}})
        txtTotal.Text = StockItems.total(data)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Posting requires, in order: the memo exists, it is not yet posted, and the user
        ' confirms.
        If recordexist(no(), "DM", "INVOICE") = False Then
            MsgBox("Debit memo not found, please save the record first", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "DM", "INVOICE", "POSTED", "1") Then
            MsgBox("Debit memo # " & no() & " is already posted", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Post debit memo # " & no() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' Stays Nothing until BeginTransaction succeeds, so the rollback below runs only on a
            ' transaction that was begun.
            Dim tran As SqlClient.SqlTransaction = Nothing
            Try
                OpenConn()
                tran = conn.BeginTransaction
                Call New DMDao().postDM(conn, tran, no(), txtCheckBy.Text.ToUpper.Trim, txtApproveBy.Text.ToUpper.Trim,
                                   txtRemark.Text.ToUpper.Trim, Val(txtDiscount.Text))
                tran.Commit()
                MsgBox("Debit memo posted", MsgBoxStyle.Information)
            Catch ex As Exception
                ' Undoes every change postDM made before the error.
                If tran IsNot Nothing Then tran.Rollback()
                MsgBox(ex.Message.ToString)
            Finally
                conn.Close()
            End Try
            ' Reloads after both success and failure, so the info line shows whether the memo is
            ' now posted.
            loadDM()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
