' Routes clicks on the main form's Purchasing (tree6), Accounting (tree7) and Cashier (Tree8)
' navigation trees to the forms and reports they open. Each handler matches the clicked node's
' text against literal strings. For most nodes it makes a form visible and brings it to the front,
' first setting a mode or report code where that form needs one. Button7 and Button8 call HideAll
' and then show their own tree filling its container. Tree8 has no forms of its own apart from the
' checks view. It reuses the tree7 and tree1 handlers by building a click event from its
' selection, so node texts shared between trees must stay identical.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Matching is on e.Node.Text alone, so renaming a node in the designer without changing its
    ''' Case string leaves that node doing nothing, because no Case Else exists here.
    ''' </summary>
    Private Sub tree6_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tree6.NodeMouseClick
        Select Case e.Node.Text
            Case "Purchase Order"
                With frmPurchase
                    ' The mode is set before the form is shown and the list is loaded after, so
                    ' the form is already in non-post mode when loadFromList runs.
                    .setPostMode(False)
                    .Visible = True
                    .BringToFront()
                    .loadFromList("")

                End With
            Case "Replenishment"
                With frmReplenishment
                    .setUpdateMode(False)
                    .Visible = True
                    .BringToFront()
                End With
            Case "Supplier"
                With frmSupplier
                    .Visible = True
                    .BringToFront()
                End With
            Case "Product"

                ' The password dialog opens only when SyvaNex.Access returns True for the current
                ' UserId, "30017" and "list". Otherwise the click has no effect. ShowDialog blocks
                ' this handler until the dialog closes.
                If SyvaNex.Access(UserId.ToString, "30017", "list") Then
                    With frmPassword
                        .ShowDialog()
                    End With
                End If
            Case "Brand"
                With frmBrand
                    .Visible = True
                    .BringToFront()
                End With
            Case "Category"
                With frmCategory
                    .Visible = True
                    .BringToFront()
                End With
            Case "Unit"
                With frmUnit
                    .Visible = True
                    .BringToFront()
                End With
            Case "Terms"
                With frmTerms
                    .Visible = True
                    .BringToFront()
                End With
            Case "Posted Purchase Order"
                With frmPurchaseList
                    ' The posted view uses a separate list form with post mode True, while the
                    ' "Purchase Order" node uses frmPurchase with post mode False.
                    .setPostMode(True)
                    .Visible = True
                    .BringToFront()
                End With
            Case "Purchase Book Entry"
                With frmPurchaseAdjustment
                    .setPostMode(False)
                    .Visible = True
                    .BringToFront()

                    ' newUpdate runs after the form is visible, so each click on this node starts
                    ' a fresh entry in the same form instance.
                    .newUpdate()
                End With
            Case "Posted Purchase Book Entry"
                With frmPurchaseAdjustmentList
                    .setPostMode(True)
                    .Visible = True
                    .BringToFront()

                End With
            Case "Posted Pruchase Book Summary"
                With frmPurchaseAdjustmentPosted
                    .Visible = True
                    .BringToFront()
                End With
            Case "Product Barcode"
                With frmReportViewer
                    ' Every report node in both trees uses the one frmReportViewer instance and
                    ' only changes its code. Clicking a second report node therefore re-targets
                    ' the already open viewer rather than opening another window.
                    .setCode("PUR001")
                    .Visible = True
                    .BringToFront()
                End With
            Case "Product Barcode & Price"
                With frmReportViewer
                    .setCode("PUR002")
                    .Visible = True
                    .BringToFront()
                End With

        End Select
    End Sub
    ''' <summary>
    ''' HideAll runs first so only tree7 remains visible. Dock Fill then makes it take the whole
    ''' container.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        HideAll()
        tree7.Visible = True
        tree7.Dock = DockStyle.Fill
    End Sub
    ''' <summary>
    ''' Tree8_AfterSelect also calls this handler with a synthesized event, so the Deposit, Checks,
    ''' Bank, Deposit Summary and Daily Deposit Summary cases serve the Cashier tree too. Changing
    ''' their text or behavior changes both menus.
    ''' </summary>
    Private Sub tree7_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tree7.NodeMouseClick
        Select Case e.Node.Text
            Case "Discount Type"
                With frmDiscount
                    .Visible = True
                    .BringToFront()
                End With
            Case "Account Receivables"
                With fromSupplierAR
                    .Visible = True
                    .BringToFront()
                End With
            Case "Account Payables"
                With frmSupplierAP
                    .Visible = True
                    .BringToFront()
                End With

            Case "Supplier Adjustments"
                With frmSupplierAdjustment
                    ' Post mode is switched off before showing, and newSupplierAdjustment runs
                    ' after, so the form opens in entry mode with a new record.
                    .setPosteMode(False)
                    .Visible = True
                    .BringToFront()
                    .newSupplierAdjustment()
                End With
            Case "Posted Supplier Adjustments"
                With frmSupplierAdjustmentList
                    .setPostMode(True)
                    .Visible = True
                    .BringToFront()
                End With
            Case "Adjustment Type"
                With frmSupplierAdjustmentType
                    .Visible = True
                    .BringToFront()
                End With
            Case "Supplier"
                With frmSupplier
                    .Visible = True
                    .BringToFront()
                End With
            Case "Check Voucher"
                With frmVoucher
                    ' Both flags are reset to False before newVoucher, because the "Posted Check
                    ' Voucher" node below reuses this same frmVoucher instance and leaves posted
                    ' mode True.
                    .setUpdateMode(False)
                    .setPostedMode(False)
                    .Visible = True
                    .BringToFront()
                    .newVoucher()
                End With
            Case "Bank"
                With frmBank
                    .setUpdateMode(False)
                    .Visible = True
                    .BringToFront()
                End With

            Case "Adjustments Per Supplier"
                With frmAdjustmentsDetails
                    .Visible = True
                    .BringToFront()
                End With
            Case "Adjustment Details"
                With frmSupplierAdjustmentDetails
                    .Visible = True
                    .BringToFront()
                End With
            Case "Request for Payment"
                With frmRequestForPayment
                    .Visible = True
                    .BringToFront()
                End With
            Case "Payable per Company"
                With frmPayablePerCompany
                    .Visible = True
                    .BringToFront()
                End With
            Case "Payable per Company Detail"
                With frmPayablePerCompanyDetail
                    .Visible = True
                    .BringToFront()
                End With
            Case "Posted Check Voucher"
                With frmVoucher
                    ' Only posted mode is set here. Update mode keeps whatever value the form last
                    ' had, and blankVoucher clears the displayed voucher after the form is shown.
                    .setPostedMode(True)
                    .Visible = True
                    .BringToFront()
                    .blankVoucher()
                End With
            Case "Cancel Reason"
                With frmVoucherCancelReason
                    .setUpdateMode(False)
                    .Visible = True
                    .BringToFront()
                End With
            Case "Cancel Voucher"
                With frmVoucherListCancel
                    .Visible = True
                    .BringToFront()
                End With
            Case "Payable all Company"
                With frmPayableAllCompany
                    .Visible = True
                    .BringToFront()
                End With
            Case "Purchase Summary"
                With frmPurchaseSummary
                    .Visible = True
                    .BringToFront()
                End With
            Case "Purchase Detail"
                With frmPurchaseDetail
                    .Visible = True
                    .BringToFront()
                End With

            Case "Disbursement"
                With frmACTDisbursement
                    .Visible = True
                    .BringToFront()
                 End With

            Case "Receivables Summary"
                With frmReceivableSummary

                    .Visible = True
                    .BringToFront()
                End With
            Case "Receivables Details"
                With frmReceivableDetails

                    .Visible = True
                    .BringToFront()
                End With
            Case "Update Delivery Date"
                With frmUpdateReceivingDate
                    ' Unlike the other nodes, this one opens modally, so the main form is blocked
                    ' until the dialog closes.
                    .ShowDialog()
                End With

            Case "Invoice Deduction Per Area"
                With frmInvoiceDeduction
                    .Visible = True
                    .BringToFront()
                End With
            Case "DM Summary"
                With frmReportViewer
                    .setCode("ACC001")
                    .Visible = True
                    .BringToFront()
                End With
            Case "Purchase Invoice"
                With frmReportViewer
                    .setCode("ACC002")
                    .Visible = True
                    .BringToFront()
                End With
            Case "Chart Of Account Class"
                With frmChartAccountClass
                    .Visible = True
                    .BringToFront()
                End With
            Case "Chart Of Account Type"
                With frmChartAccountType
                    .Visible = True
                    .BringToFront()
                End With
            Case "Chart Of Account"
                With frmChartAccount
                    .Visible = True
                    .BringToFront()
                End With
            Case "Cash Disbursement"

                ' This view comes from ViewFactory rather than a default form instance, so it is
                ' declared locally in this Case. Its lifetime is governed by the factory.
                Dim view = ViewFactory.getDisbursementView()
                view.Visible = True
                view.BringToFront()


            Case "Disbursement Batch Update"

                With frmAccDisbursementUpdate
                    .Visible = True
                    .BringToFront()

                End With
            Case "Cash Disbursement Summary"

                With frmReportViewer
                    .setCode("ACC003")
                    .Visible = True
                    .BringToFront()
                End With
            Case "Cash Disbursement Detail"

                With frmReportViewer
                    .setCode("ACC004")
                    .Visible = True
                    .BringToFront()
                End With

            Case "Check Summary"
                With frmReportViewer
                    .setCode("ACC005")
                    .Visible = True
                    .BringToFront()
                End With
            Case "Supplier SOA"
                With frmReportViewer
                    .setCode("ACC007")
                    .Visible = True
                    .BringToFront()
                End With
            Case "Supplier Account Aging Summary"
                With frmReportViewer
                    .setCode("ACC008")
                    .Visible = True
                    .BringToFront()
                End With
            Case "Supplier Account Aging"
                With frmReportViewer
                    .setCode("ACC009")
                    .Visible = True
                    .BringToFront()
                End With
            Case "Deposit"
                ' This case is reached from the Accounting tree and from Tree8 through the
                ' forwarding in Tree8_AfterSelect.
                Dim view = ViewFactory.getDepositView()
                view.Visible = True
                view.BringToFront()

            Case "Checks"
                ' The same factory method is used by Tree8's "Checks On Hand" and "Deposited
                ' Checks" nodes, which then also call loadSubView on the view.
                Dim view = ViewFactory.getCheckView()
                view.Visible = True
                view.BringToFront()

            Case "Deposit Summary"
                With frmReportViewer
                    ' The two CAS report codes below are also reachable from the Cashier tree
                    ' through Tree8_AfterSelect.
                    .setCode("CAS003")
                    .Visible = True
                    .BringToFront()
                End With
            Case "Daily Deposit Summary"
                With frmReportViewer
                    .setCode("CAS002")
                    .Visible = True
                    .BringToFront()
                End With

        End Select
    End Sub
    ''' <summary>
    ''' This mirrors Button7: HideAll clears the other trees before Tree8 is shown and docked to
    ''' fill.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        HideAll()
        Tree8.Visible = True
        Tree8.Dock = DockStyle.Fill
    End Sub
    ''' <summary>
    ''' AfterSelect fires when the selection changes, including by keyboard. It does not fire again
    ''' when the already selected node is clicked, so reopening the same item needs another node
    ''' selected first.
    ''' </summary>
    Private Sub Tree8_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles Tree8.AfterSelect
        ' A Cashier node does what the node of the same text does in Accounting (tree7) for the
        ' bank deposit nodes, or in Credit and Collection (tree1) for the others. The two check
        ' nodes open the checks list in its On hand or Deposited view.
        Dim args As New TreeNodeMouseClickEventArgs(e.Node, MouseButtons.Left, 1, 0, 0)
        ' The synthesized event carries the left button, one click and position 0,0. The forwarded
        ' handlers receive Tree8 as sender, not their own tree. tree7_NodeMouseClick reads only
        ' e.Node.Text.
        Select Case e.Node.Text
            Case "Deposit", "Checks", "Bank", "Deposit Summary", "Daily Deposit Summary"
                ' For "Bank", forwarding also resets frmBank to update mode False, exactly as the
                ' Accounting node does.
                tree7_NodeMouseClick(sender, args)
            Case "Checks On Hand", "Deposited Checks"
                Dim view = ViewFactory.getCheckView()
                view.Visible = True
                view.BringToFront()
                ' The view is made visible and brought to the front before loadSubView is called.
                ' "Checks On Hand" passes the first code, and "Deposited Checks" passes the
                ' second.
                view.loadSubView(If(e.Node.Text = "Checks On Hand", "CASH002-1", "CASH002-2"))
            Case Else
                ' Every other Cashier node text, including any the tree1 handler has no case for,
                ' is forwarded there.
                tree1_NodeMouseClick(sender, args)
        End Select
    End Sub


End Class
