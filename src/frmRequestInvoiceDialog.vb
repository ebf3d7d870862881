''' <summary>
''' Dialog that submits one invoice for approval. Callers must set the message and invoice before
''' the form loads, because Load copies the message into the label and the submit button reads the
''' stored invoice. Submission checks that the invoice exists in SI_HEAD, has no pending request and
''' is not posted, then asks OrderDao to create the request.
''' </summary>
Public Class frmRequestInvoiceDialog

    Private message As String
    Private invoice As String
    Public Sub setMessage(lMessage As String)
        message = lMessage
    End Sub

    Public Sub setInvoice(lInv As String)
        invoice = lInv
    End Sub

    Private Sub frmRequestInvoiceDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblMessage.Text = message
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Checks stop at the first failure, so an invoice that is both requested and posted
        ' reports only the pending request.
        If Not recordexist(invoice, "SI_HEAD", "INVOICE") Then
            MsgBox("Invalid invoice number", vbExclamation)
            Return
        End If
        If recordIsPosted(invoice, "SI_HEAD", "INVOICE", "REQUEST_FOR_INVOICE", "1") Then
            MsgBox("Order already have invoice request for approval", vbExclamation)
            Return
        End If
        If recordIsPosted(invoice, "SI_HEAD", "INVOICE", "POSTED", "1") Then
            MsgBox("Invoice is already posted", vbExclamation)
            Return
        End If
        requestForInvoice()
    End Sub

    Private Sub requestForInvoice()
        Dim dao = New OrderDao()
        Try
            dao.requestForApproval(invoice)
            MsgBox("Request for approval created", vbInformation)
            ' The dialog closes and frmInvoice.Blank runs only on success; if requestForApproval
            ' throws, the dialog stays open and shows the exception message.
            Me.Close()
            frmInvoice.Blank()
        Catch ex As Exception
            MsgBox("Unable to create request for approval. " + ex.Message, vbCritical)
        End Try
    End Sub
End Class
