''' <summary>
''' Cancels an invoice that is not yet posted, with a reason from the cancel reasons (tree5 "Cancel
''' Reason"), under the invoice reopen right; the grid lists the cancelled invoices.
''' </summary>
Public Class frmCancelInvoice
    Private Sub frmCancelInvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        loadReasons()
        LoadList()
    End Sub

    Private Sub loadReasons()
        With cboReason
            .DataSource = New BaseDao().queryRawSql("SELECT CODE, DESCRIPTION FROM CANCEL_REASON ORDER BY DESCRIPTION")
            .DisplayMember = "DESCRIPTION"
            .ValueMember = "CODE"
        End With
    End Sub

    Sub LoadList()
        data.DataSource = New BaseDao().querySP("INVOICE_CANCELLED_LIST")
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first refusal: the right, the number, the invoice exists,
    ''' it is not posted, not already cancelled, and a reason is chosen.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim invoice As String = txtNo.Text.Trim
        If New UserDao().canReopenInvoice() = False Then
            MsgBox("Access denied", MsgBoxStyle.Exclamation)
        ElseIf invoice = "" Then
            MsgBox("Invoice number is required", MsgBoxStyle.Exclamation)
            txtNo.Focus()
        ElseIf Not recordexist(invoice, "SI_HEAD", "INVOICE") Then
            MsgBox("Invalid invoice number", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(invoice, "SI_HEAD", "INVOICE", "POSTED", "1") Then
            MsgBox("Invoice is already posted", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(invoice, "SI_HEAD", "INVOICE", "STATUS", "CANCELLED") Then
            MsgBox("Invoice is already cancelled", MsgBoxStyle.Exclamation)
        ElseIf cboReason.SelectedValue Is Nothing Then
            MsgBox("Cancel reason is required", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Are you sure to cancel invoice # " & invoice & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                Dim p As New Dictionary(Of String, Object)
                p.Add("@INVOICE", invoice)
                p.Add("@REASON", cboReason.SelectedValue)
                p.Add("@REMARKS", txtRemarks.Text.Trim.ToUpper)
                p.Add("@USERID", UserId)
                Call New BaseDao().executeSP("INVOICE_CANCEL", p)
                MsgBox("Invoice cancelled", MsgBoxStyle.Information)
                txtNo.Text = ""
                txtRemarks.Text = ""
                LoadList()
            Catch ex As Exception
                MsgBox("Unable to cancel invoice. " & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
