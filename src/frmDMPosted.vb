''' <summary>
''' A posted debit memo, read only: type its reference and press Enter. Reopen takes the posting
''' back inside one transaction (DMDao.reopenDM), so that frmDebitMemo can change it.
''' </summary>
Public Class frmDMPosted
    Dim dao As New BaseDao

    Private Sub frmDMPosted_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    Private Function posted() As Boolean
        ' Queries the DM table on each call, so the result is current at that moment.
        Return recordIsPosted(no(), "DM", "INVOICE", "POSTED", "1")
    End Function

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter Then loadDM()
    End Sub

    ''' <summary>The posted debit memo in txtNo; an unposted number shows none.</summary>
    Public Sub loadDM()
        ' The message appears only for a non-empty reference that is not posted.
        If no() <> "" And Not posted() Then MsgBox("No posted debit memo # " & no(), MsgBoxStyle.Exclamation)
        ' An unposted reference is never used as the key, so its head and lines are not shown
        ' here.
        Dim key As String = If(posted(), no(), "")
        Dim head As DataTable = dao.querySP("DM_HEAD", New Dictionary(Of String, Object) From {{"@INVOICE", key}})
        txtInfo.Text = ""
        If head.Rows.Count > 0 Then
            With head.Rows(0)
                txtInfo.Text = "DM " & .Item("DMNO") & " / " & .Item("SPCODE") & " " & .Item("SPNAME") & " / " & .Item("STOCK_TYPE") &
                    " stock / approved by " & .Item("APPROVEBY") & " / discount " & .Item("DISCOUNT")
            End With
        End If
        data.DataSource = dao.querySP("DM_ITEMS", New Dictionary(Of String, Object) From {{"@INVOICE", key}})
        txtTotal.Text = StockItems.total(data)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If posted() = False Then
            MsgBox("No posted debit memo # " & no(), MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Reopen debit memo # " & no() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' Stays Nothing until BeginTransaction succeeds, so the rollback below runs only on a
            ' transaction that was begun.
            Dim tran As SqlClient.SqlTransaction = Nothing
            Try
                OpenConn()
                tran = conn.BeginTransaction
                Call New DMDao().reopenDM(conn, tran, no())
                tran.Commit()
                MsgBox("Debit memo reopened", MsgBoxStyle.Information)
                ' Cleared only after a successful reopen, so the reload shows an empty form. After
                ' a failure the reference stays and the memo is shown as still posted.
                txtNo.Text = ""
            Catch ex As Exception
                If tran IsNot Nothing Then tran.Rollback()
                MsgBox(ex.Message.ToString)
            Finally
                conn.Close()
            End Try
            loadDM()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
