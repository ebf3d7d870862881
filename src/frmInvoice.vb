''' <summary>
''' Invoices an order: Enter on an order number in txtNO shows the order, and Invoice posts it and
''' prints the invoice. A customer who fails the credit check (blocked, or with as many unpaid
''' invoices as the setup allows, unless unblocked by force or for today) is invoiced only once
''' credit and collection approved the order; until then the request for approval is offered
''' (frmRequestInvoiceDialog, which blanks this screen when the request is made).
''' </summary>
Public Class frmInvoice
    ''' <summary>
    ''' Holds the header row of the loaded order. Nothing means no order is loaded, which Button1
    ''' checks before invoicing.
    ''' </summary>
    Dim head As DataRow

    Private Sub frmInvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Public Sub Blank()
        ' Clearing head makes Invoice refuse until another order is loaded.
        head = Nothing
        txtNO.Text = ""
        txtDate.Text = ""
        txtCustomer.Text = ""
        txtStatus.Text = ""
        txtAgent.Text = ""
        txtTerm.Text = ""
        txtNet.Text = ""
        data.DataSource = Nothing
        txtNO.Focus()
    End Sub

    Private Sub txtNO_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNO.KeyDown
        If e.KeyCode = Keys.Enter And txtNO.Text.Trim <> "" Then
            LoadOrder()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Sub LoadOrder()
        Try
            Dim dao As New BaseDao
            Dim p As New Dictionary(Of String, Object)
            ' The same parameter dictionary later fetches the item lines.
            p.Add("@INVOICE", txtNO.Text.ToUpper.Trim)
            Dim dt As DataTable = dao.querySP("si_headselect", p)
            ' An unknown number clears the whole screen, including any order shown before.
            If dt.Rows.Count = 0 Then
                MsgBox("Order not found", vbExclamation)
                Blank()
                Exit Sub
            End If
            head = dt.Rows(0)
            txtNO.Text = head("INVOICE")
            txtDate.Text = Format(head("INVDATE"), "MM/dd/yyyy")
            txtCustomer.Text = head("CUSTCODE") & " " & head("CUSTNAME")
            txtAgent.Text = head("SMCODE") & " " & head("SMNAME")
            txtTerm.Text = head("TERM").ToString
            txtNet.Text = Format(head("NETSALE"), "#,##0.00")
            ' The status shows INVOICED when POSTED is "1", otherwise STATUS, followed by
            ' APPROVAL_STATUS. For example, a posted, approved order shows "INVOICED APPROVED".
            txtStatus.Text = If(head("POSTED") = "1", "INVOICED", head("STATUS").ToString) & " " & head("APPROVAL_STATUS").ToString
            data.DataSource = dao.querySP("INVOICE_VIEW_ITEM", p)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>Why the customer can't be invoiced without approval, or "".</summary>
    Private Function creditProblem(ByVal code As String) As String
        ' A blocked customer is refused outright; the unblock flags lift only the unpaid-invoice
        ' rule.
        Dim dao As New CustomerDao
        If dao.customerIsBlock(code) Then Return "customer is blocked"
        ' A setup value of 0, or one that isn't numeric, gives a limit of 0 and turns the unpaid
        ' rule off. With a limit of 3, a customer with 3 unpaid invoices is refused unless
        ' force-unblocked or unblocked today, while one with 2 passes.
        Dim limit As Integer = Val(New SetupDao().getString(SetupDao.KEY_CUSTOMER_BLOCK_INVOICE_COUNT))
        If limit > 0 AndAlso dao.getUnpaidInvoiceCount(code) >= limit AndAlso
            Not dao.customerIsForceUnBlock(code) AndAlso Not dao.customerIsUnBlockToday(code) Then
            Return "customer exceeds the allowed number of unpaid invoices"
        End If
        Return ""
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If head Is Nothing Then
                MsgBox("Order no. is required", vbExclamation)
                txtNO.Focus()
                Exit Sub
            End If
            ' Posting, cancellation and approval are read again from SI_HEAD instead of from head,
            ' so changes made after loading count.
            Dim no As String = head("INVOICE")
            If recordIsPosted(no, "SI_HEAD", "INVOICE", "POSTED", "1") Then
                MsgBox("Invoice is already posted", vbExclamation)
                Exit Sub
            ElseIf recordIsPosted(no, "SI_HEAD", "INVOICE", "STATUS", "CANCELLED") Then
                MsgBox("Order is cancelled", vbExclamation)
                Exit Sub
            End If
            ' An approved order skips the credit check entirely.
            If Not recordIsPosted(no, "SI_HEAD", "INVOICE", "APPROVAL_STATUS", "APPROVED") Then
                Dim problem As String = creditProblem(head("CUSTCODE"))
                If problem <> "" Then
                    ' Once a request is flagged, only the waiting message is shown and no second
                    ' request dialog opens.
                    If recordIsPosted(no, "SI_HEAD", "INVOICE", "REQUEST_FOR_INVOICE", "1") Then
                        MsgBox("Cannot proceed, " & problem & ". The order waits for approval.", vbExclamation)
                    Else
                        Dim dialog As New frmRequestInvoiceDialog
                        dialog.setMessage(problem)
                        dialog.setInvoice(no)
                        dialog.ShowDialog()
                    End If
                    ' Whichever branch ran, the order is not invoiced.
                    Exit Sub
                End If
            End If
            Dim p As New Dictionary(Of String, Object)
            p.Add("@INVOICE", no)
            p.Add("@USERID", UserId.ToUpper)
            p.Add("@USERNAME", UserName.ToUpper)
            Dim dao As New BaseDao
            ' After si_invoice posts the order, the Invoice report is built into a viewer that is
            ' never shown and sent straight to the printer.
            dao.executeSP("si_invoice", p)
            MsgBox("Order " & no & " invoiced", vbInformation)
            Dim report As New ReportUtil
            Dim params As New Dictionary(Of String, Object)
            params.Add("INVOICE", no)
            report.Generate("Invoice", params, New CrystalDecisions.Windows.Forms.CrystalReportViewer)
            report.printToPrinter()
            Blank()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
