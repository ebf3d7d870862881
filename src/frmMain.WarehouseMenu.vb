' Routes clicks on the warehouse tree menu to the screens they open, choosing the target only from
' the clicked node's caption. Each branch makes its form visible and raises it to the front. Some
' branches first prepare the form by setting a mode, enabling or focusing an input, loading data,
' or passing a report code. A few branches are gated: two call Access with the user's id and a
' "list" permission, and the two inventory entries check frmInventory.Schedule before opening
' anything. Several screens come from ViewFactory getters rather than form names.
Partial Public Class frmMain


    ''' <summary>
    ''' NodeMouseClick fires for any mouse button on any node. That includes parent nodes whose
    ''' captions match no case below, and those clicks fall through the Select and do nothing.
    ''' </summary>
    Private Sub tree5_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tree5.NodeMouseClick
        ' Matching uses the exact caption string. Renaming a node in the tree, or changing its
        ' spelling here, disconnects that menu item silently, with no error or fallback branch.
        Select Case e.Node.Text
            Case "Order"
                With frmOrder
                    ' The mode is set before the form is made visible, so the form first appears
                    ' already in the "All" mode.
                    .setMode("All")
                    ' Setting Visible to True shows the form modelessly, so the main form stays
                    ' usable. BringToFront raises the form if it is already open behind other
                    ' windows.
                    .Visible = True
                    .BringToFront()
                    ' The invoice box is enabled before Focus is called because WinForms does not
                    ' move focus to a disabled or hidden control. For the same reason, Focus comes
                    ' after Visible.
                    .txtInvoiceNo.Enabled = True
                    .txtInvoiceNo.Focus()
                End With

            Case "Order - For Approval"
                With frmOrderView
                    ' The three status cases share frmOrderView and differ only in the string
                    ' passed to setMode. refreshList runs last so the list reloads under the
                    ' status just set.
                    .setMode("PENDING")
                    .Visible = True
                    .BringToFront()
                    .refreshList()
                End With

            Case "Order - Approved"
                With frmOrderView
                    .setMode("APPROVED")
                    .Visible = True
                    .BringToFront()
                    .refreshList()
                End With

            Case "Order - Disapproved"
                With frmOrderView
                    .setMode("DISAPPROVED")
                    .Visible = True
                    .BringToFront()
                    .refreshList()
                End With

            Case "Order List"
                ' Unlike the status cases, this branch calls neither setMode nor refreshList. The
                ' form therefore appears with whatever mode and rows it already holds.
                With frmOrderView
                    .Visible = True
                    .BringToFront()
                End With

            Case "Invoice"
                With frmInvoice
                    .Visible = True
                    .BringToFront()
                    .txtNO.Focus()
                End With

            Case "Delivery Receiving"
                With frmReceiving
                    .Visible = True
                    .BringToFront()
                    ' This only enables the number box. Unlike the Order case, focus is not moved
                    ' to it.
                    .txtNo.Enabled = True
                End With

            Case "Delivery Receiving List"
                With frmReceivingView
                    .Visible = True
                    .BringToFront()
                End With

            Case "Post Receiving"
                With frmReceivingPost
                    .Visible = True
                    .BringToFront()
                    .txtNO.Focus()
                End With

            Case "Returns"
                With frmReturn
                    .Visible = True
                    .BringToFront()
                    .txtInvoiceNo.Focus()
                End With

            Case "Return List"
                With frmRuturnView
                    .Visible = True
                    .BringToFront()
                End With

            Case "Post Return"
                With frmReturnPost
                    .Visible = True
                    .BringToFront()
                    .txtNO.Focus()
                End With

            Case "Spoilage"
                With frmSpoilage
                    .Visible = True
                    .BringToFront()
                    .txtNo.Focus()
                End With

            Case "Spoilage List"
                With frmSpoilageView
                    .Visible = True
                    .BringToFront()
                End With

            Case "Spoilage Post"
                With frmSpoilagePost
                    .Visible = True
                    .BringToFront()
                End With

            Case "Debit Memo"
                With frmDebitMemo
                    .Visible = True
                    .BringToFront()
                End With

            Case "Debit Memo List"
                With frmDebitMemoView
                    .Visible = True
                    .BringToFront()
                End With

            Case "Debit Memo Post"
                With frmDMPost
                    .Visible = True
                    .BringToFront()
                End With

            Case "Loading Summary"
                ' The form comes from ViewFactory.getLoadingSummaryView rather than a form name.
                ' Only Visible and BringToFront are used on the returned object.
                With ViewFactory.getLoadingSummaryView()
                    .Visible = True
                    .BringToFront()
                End With

            Case "Loading Summary List"
                With frmLSview
                    .Visible = True
                    .BringToFront()
                End With

            Case "Loading Summary Post"
                With frmLSPost
                    .Visible = True
                    .BringToFront()
                End With

            Case "Posted Invoice"
                ' "Posted Invoice" opens frmorderPost, while "Posted Invoice List" opens
                ' frmOrderPostView, so the two captions lead to separate forms.
                With frmorderPost
                    .Visible = True
                    .BringToFront()
                End With

            Case "Posted Receiving"
                With frmReceivingPosted
                    .Visible = True
                    .BringToFront()
                End With

            Case "Posted Returns"
                With frmReturnPosted
                    .Visible = True
                    .BringToFront()
                End With

            Case "Posted Invoice List"
                With frmOrderPostView
                    .Visible = True
                    .BringToFront()
                End With

            Case "Posted Receiving List"
                With frmReceivingPostView
                    .Visible = True
                    .BringToFront()
                End With

            Case "Posted Return List"
                With frmReturnPostedView
                    .Visible = True
                    .BringToFront()
                End With

            Case "Posted Spoilage List"
                With frmSpoilagePostedView
                    .Visible = True
                    .BringToFront()
                End With

            Case "Posted Spoilage"
                With frmSpoilagePosted
                    .Visible = True
                    .BringToFront()
                End With

            Case "Posted DM"
                With frmDMPosted
                    .Visible = True
                    .BringToFront()
                End With

            Case "Posted DM View"
                With frmDMPostedView
                    .Visible = True
                    .BringToFront()
                End With

            Case "Posted Loading Summary"
                With frmLSPosted
                    .Visible = True
                    .BringToFront()
                End With

            Case "Posted Loading Summary View"
                With frmLSPostedView
                    .Visible = True
                    .BringToFront()
                End With

            Case "Product"
                ' No product screen opens directly here. When Access returns True for the user id,
                ' code "30017" and "list", frmPassword is shown modally, and ShowDialog blocks
                ' this handler until that dialog closes. When Access returns False, nothing is
                ' shown and no message appears.
                If Access(UserId.ToString, "30017", "list") Then
                    With frmPassword
                        .ShowDialog()
                    End With

                End If

            Case "Product Barcode"
                With frmBarcodeUpdate
                    .Visible = True
                    .BringToFront()
                End With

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

            Case "Returns Per Agent"
                With frmReturnperAgent
                    .Visible = True
                    .BringToFront()
                End With

            Case "Returns Per Account"
                With frmReturnperAccount
                    .Visible = True
                    .BringToFront()
                End With

            Case "Customer"
                ' This follows the same permission pattern as Product, using code "30018". A False
                ' result leaves the click with no visible response.
                If Access(UserId.ToString, "30018", "list") Then
                    With ViewFactory.getCustomerListView()
                        .Visible = True
                        .BringToFront()
                    End With
                End If

            Case "Area Code"
                With frmAreaCode
                    .Visible = True
                    .BringToFront()
                End With

            Case "Channel"
                With frmChannel
                    .Visible = True
                    .BringToFront()
                End With

            Case "Agent"
                With frmAgent
                    .Visible = True
                    .BringToFront()
                End With

            Case "Driver"
                With frmDriver
                    .Visible = True
                    .BringToFront()
                End With

            Case "Supplier"
                With frmSupplier
                    .Visible = True
                    .BringToFront()
                End With

            Case "Return Loading"
                ' The caption "Return Loading" maps to frmCancelLoading. A search by caption will
                ' not find the form name.
                With frmCancelLoading
                    .Visible = True
                    .BringToFront()
                End With

            Case "Cancel Invoice"
                With frmCancelInvoice
                    .Visible = True
                    .BringToFront()
                End With

            Case "Return Invoice"
                With frmReturnInvoice
                    .Visible = True
                    .BringToFront()
                End With

            Case "Return Invoice List"
                With frmReturnInvoiceList
                    .Visible = True
                    .BringToFront()
                End With

            Case "Pending Invoice"
                With frmPending
                    .Visible = True
                    .BringToFront()
                End With

            Case "Plate No"
                With frmPlateNumber
                    .Visible = True
                    .BringToFront()
                End With

            Case "Cancel Reason"
                With frmCancelReason
                    .Visible = True
                    .BringToFront()
                End With

            Case "Return Reason"
                With frmReturnReason
                    .Visible = True
                    .BringToFront()
                End With

            Case "Inventory Entry"
                ' When frmInventory.Schedule is False, a warning appears and the form is not
                ' opened. The form is shown and its number box focused only when the flag is True.
                If frmInventory.Schedule = False Then
                    MsgBox("No Inventory schedule is set for this time", vbExclamation)
                Else
                    With frmInventory
                        .Visible = True
                        .BringToFront()
                        .txtNo.Focus()
                    End With
                End If

            Case "Posted Inventory"
                ' This reads the Schedule flag of frmInventory, not of frmPostedInventory. Both
                ' inventory menu items are therefore allowed or blocked by the same flag.
                If frmInventory.Schedule = False Then
                    MsgBox("No Inventory schedule is set for this time", vbExclamation)
                Else
                    With frmPostedInventory
                        .Visible = True
                        .BringToFront()
                        .txtNo.Focus()
                    End With
                End If

            Case "Report (Per Company)"
                With frmInventoryreportSP
                    .Visible = True
                    .BringToFront()
                    ' Focus goes to the cboSup combo box so the user can make a choice right away.
                    .cboSup.Focus()
                End With

            Case "Report (Summary)"
                With frmInventoryReportSMRY
                    .Visible = True
                    .BringToFront()
                End With

            Case "Summary"
                With frmInvSummary
                    .Visible = True
                    .BringToFront()
                End With

            Case "Browse Invoice"
                With frmBrowseInvoice
                    .Visible = True
                    .BringToFront()
                End With

            Case "Stock Transfer"
                With frmStockTransfer
                    .Visible = True
                    .BringToFront()
                    ' Both loader calls run after the form is shown, and they repeat on every
                    ' click rather than only the first. LoadLocation always runs before
                    ' LoadDefault.
                    .LoadLocation()
                    .LoadDefault()
                End With

            Case "Posted Stock Transfer"
                With frmStockTransferPosted
                    .Visible = True
                    .BringToFront()
                End With

            Case "Invoice Tracker"
                ' Written without With, but it does the same three steps as the Invoice case: show
                ' the form, raise it, then focus its number box.
                frmInvoiceTracker.Visible = True
                frmInvoiceTracker.BringToFront()
                frmInvoiceTracker.txtNo.Focus()

            Case "Stock Transfer Summary"
                With frmStockTransferSummary
                    .Visible = True
                    .BringToFront()
                End With

            Case "Stock Transfer Per Warehouse"
                With frmStockTransferPerWarehouse
                    .Visible = True
                    .BringToFront()
                End With

            Case "Stock Transfer Per SKU"
                With frmStockTransferPerSKU
                    .Visible = True
                    .BringToFront()
                End With

            Case "Browse Return"
                With frmBrowseReturn
                    .Visible = True
                    .BringToFront()
                End With

            Case "Location"
                With frmLocationList
                    .Visible = True
                    .BringToFront()
                End With

            Case "Debit Memo Summary"
                With frmDebitMemoSummary
                    .Visible = True
                    .BringToFront()
                End With

            Case "Debit Memo Per Supplier"
                With frmDebitMemoDetails
                    .Visible = True
                    .BringToFront()
                End With

            Case "Blocked Customer List"
                With frmBlockCustomerList
                    .Visible = True
                    .BringToFront()
                End With

            Case "System Inventory"
                ' setCode is called before the viewer is shown, so the form opens with the code
                ' already in place.
                frmReportViewer.setCode("WAB003")
                frmReportViewer.Visible = True
                frmReportViewer.BringToFront()

            Case "Warehouse Personnel"
                With frmWarehousePersonnel
                    .Visible = True
                    .BringToFront()
                End With

            Case "Packaging Summary"
                ' This uses the same frmReportViewer reference as System Inventory and differs
                ' only in the code passed to setCode before showing.
                frmReportViewer.setCode("WAB004")
                frmReportViewer.Visible = True
                frmReportViewer.BringToFront()

            Case "Inventory Monitor"
                ' ViewFactory supplies this view and the Stock Check view. As with the Loading
                ' Summary case, only Visible and BringToFront are applied to what it returns.
                With ViewFactory.getInventoryMonitorView()
                    .Visible = True
                    .BringToFront()
                End With

            Case "Stock Check"
                With ViewFactory.getStockCheckView()
                    .Visible = True
                    .BringToFront()
                End With

        End Select
    End Sub

End Class
