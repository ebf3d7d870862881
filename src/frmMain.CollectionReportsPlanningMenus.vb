' Routes clicks on the main form's three navigation trees to the screens they name. Each handler
' switches on the clicked node's display text, so a node whose text does not match any Case does
' nothing. Many entries first call Access with the current user id, a numeric code and "list", and
' open the screen only when it returns True; the rest open with no check. Screens are mostly
' shared form instances that are made visible and brought to front. Some get a preset first: a
' type text, a report code, an order mode or a radio choice.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the first tree, which holds collection, adjustment, invoice, approval and report
    ''' entries. Labels are matched literally, so renaming a node in the designer needs the same
    ''' change here.
    ''' </summary>
    Private Sub tree1_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tree1.NodeMouseClick
        Select Case e.Node.Text
            ' Access code "20001" gates the collection screen. Focus goes to its number box so the
            ' user can type a number at once.
            Case "Collection" : If Access(UserId.ToString, "20001", "list") = True Then
                    frmCollection.Visible = True
                    frmCollection.BringToFront()
                    frmCollection.txtNo.Focus()
                End If
            Case "Remittance"
                ' Remittance comes from ViewFactory rather than a default form instance. It is
                ' shown without any Access check.
                Dim frm As FrmBaseView = ViewFactory.getRemittanceView()
                frm.Visible = True
                frm.BringToFront()
            Case "Credit Memo"
                ' The factory view is shown, and then the frmInvAdj fields are preset. Its type
                ' becomes "CREDIT", and its number box is cleared and enabled.
                Dim frm As FrmBaseView = ViewFactory.getCreditView()
                frm.Visible = True
                frmInvAdj.txtNo.Enabled = True
                frmInvAdj.txtType.Text = "CREDIT"
                frmInvAdj.txtNo.Text = ""
                frmInvAdj.txtNo.Enabled = True
                frm.BringToFront()
            Case "Debit Memo"
                ' Same steps as Credit Memo, except the type text written to frmInvAdj is "DEBIT".
                ' Switching between the two memo nodes overwrites that text each time.
                Dim frm As FrmBaseView = ViewFactory.getDebitView()
                frm.Visible = True
                frmInvAdj.txtNo.Enabled = True
                frmInvAdj.txtType.Text = "DEBIT"
                frmInvAdj.txtNo.Text = ""
                frmInvAdj.txtNo.Enabled = True
                frm.BringToFront()
            Case "Posted Collection Summary" : If Access(UserId.ToString, "20005", "list") = True Then
                    frmcsposted.Visible = True
                    frmcsposted.BringToFront()
                End If
            Case "Posted Remittance Summary" : If Access(UserId.ToString, "20006", "list") = True Then
                    frmRRPosted.Visible = True
                    frmRRPosted.BringToFront()
                End If
            Case "Adjustments" : If Access(UserId.ToString, "20010", "list") = True Then
                    txtAdjItemView.Visible = True
                    txtAdjItemView.BringToFront()
                End If
            Case "Adjustment Type" : If Access(UserId.ToString, "20011", "list") = True Then
                    frmAdjType.Visible = True
                    frmAdjType.BringToFront()
                End If
            Case "Mode of Payment" : If Access(UserId.ToString, "20012", "list") = True Then
                    frmMPview.Visible = True
                    frmMPview.BringToFront()
                End If
            Case "Posted Credit Memo" : If Access(UserId.ToString, "20007", "list") = True Then
                    ' Posted credit and posted debit memos share the one frmADJPosted instance,
                    ' told apart only by txtType. The type is set and the number cleared before
                    ' LoadADJ is called on every click.
                    frmADJPosted.txtType.Text = "CREDIT"
                    frmADJPosted.Visible = True
                    frmADJPosted.BringToFront()
                    frmADJPosted.txtNo.Text = ""
                    frmADJPosted.LoadADJ()
                End If
            Case "Posted Debit Memo" : If Access(UserId.ToString, "20008", "list") = True Then
                    ' Mirrors the posted credit case with "DEBIT" and code "20008". Opening one
                    ' after the other reloads the same form with the new type.
                    frmADJPosted.txtType.Text = "DEBIT"
                    frmADJPosted.Visible = True
                    frmADJPosted.BringToFront()
                    frmADJPosted.txtNo.Text = ""
                    frmADJPosted.LoadADJ()
                End If
            Case "Posted Invoice" : If Access(UserId.ToString, "20009", "list") = True Then
                    frmPostedInv.Visible = True
                    frmPostedInv.BringToFront()
                End If
            Case "RR Summary" : If Access(UserId.ToString, "30001", "list") = True Then
                    frmRRSmry.Visible = True
                    frmRRSmry.BringToFront()
                End If
            ' The tracker opens with no Access check. Its number box gets focus, as with
            ' Collection.
            Case "Invoice Tracker"
                frmInvoiceTracker.Visible = True
                frmInvoiceTracker.BringToFront()
                frmInvoiceTracker.txtNo.Focus()
            Case "Browse Invoice"
                frmBrowseInvoice.Visible = True
                frmBrowseInvoice.BringToFront()
            Case "Cancel Invoice"
                frmCancelInvoice.Visible = True
                frmCancelInvoice.BringToFront()
            Case "Supplier Debit Memo"
                frmCustomerAdjustmentDM.Visible = True
                frmCustomerAdjustmentDM.BringToFront()
            ' The same label also appears in the second tree, and both open frmInvoiceDeduction.
            Case "Invoice Deduction Per Area"
                frmInvoiceDeduction.Visible = True
                frmInvoiceDeduction.BringToFront()
            Case "Collection Projection Summary"
                ' A single frmReportViewer serves codes CNC001 to CNC004. setCode is called before
                ' the form is shown, so clicking another report node changes the code of the
                ' viewer that is already open.
                frmReportViewer.setCode("CNC001")
                frmReportViewer.Visible = True
                frmReportViewer.BringToFront()
            Case "Collection Projection Per Agent"
                frmReportViewer.setCode("CNC002")
                frmReportViewer.Visible = True
                frmReportViewer.BringToFront()
            Case "Sales vs Collection"
                frmReportViewer.setCode("CNC003")
                frmReportViewer.Visible = True
                frmReportViewer.BringToFront()
            Case "Order For Approval"
                ' One frmOrderView serves three modes: pending, approved and disapproved. Each
                ' click calls setMode before refreshList, so the refresh runs after the mode has
                ' changed.
                With frmOrderView
                    .setMode("CNC_PENDING")
                    .Visible = True
                    .BringToFront()
                    .refreshList()
                End With
            Case "Order - Approved"
                With frmOrderView
                    .setMode("CNC_APPROVED")
                    .Visible = True
                    .BringToFront()
                    .refreshList()
                End With
            Case "Order - Disapproved"
                With frmOrderView
                    .setMode("CNC_DISAPPROVED")
                    .Visible = True
                    .BringToFront()
                    .refreshList()
                End With
            Case "Blocked Customer List"
                With frmBlockCustomerList
                    .Visible = True
                    .BringToFront()
                End With
            Case "Daily Blocking Activity"
                ' Same shared viewer as the projection reports, with code CNC004.
                frmReportViewer.setCode("CNC004")
                frmReportViewer.Visible = True
                frmReportViewer.BringToFront()
        End Select
    End Sub

    ''' <summary>
    ''' Handles the second tree, which holds ledger, statement, aging, sales, remittance and
    ''' adjustment reports. Most of its entries are gated by Access codes in the 30002 to 30016
    ''' range.
    ''' </summary>
    Private Sub Tree2_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles Tree2.NodeMouseClick
        Select Case e.Node.Text
            Case "General Ledger" : If Access(UserId.ToString, "30002", "list") = True Then
                    frmGLPrint.Visible = True
                    frmGLPrint.BringToFront()
                End If
            Case "Subsidiary Ledger" : If Access(UserId.ToString, "30003", "list") = True Then
                    frmSubGLPrint.Visible = True
                    frmSubGLPrint.BringToFront()
                End If
            Case "Statement of Account" : If Access(UserId.ToString, "30005", "list") = True Then
                    ' Both statement nodes use code "30005" and the same frmstatementprint. They
                    ' differ only in which radio button is checked, r1 here and r2 for the letter
                    ' form. The check is set after the form is shown.
                    frmstatementprint.Visible = True
                    frmstatementprint.BringToFront()
                    frmstatementprint.r1.Checked = True
                End If
            Case "Statement of Account(Letter)" : If Access(UserId.ToString, "30005", "list") = True Then
                    frmstatementprint.Visible = True
                    frmstatementprint.BringToFront()
                    frmstatementprint.r2.Checked = True
                End If
            Case "Account Aging" : If Access(UserId.ToString, "30006", "list") = True Then
                    frmAcountAgingPrint.Visible = True
                    frmAcountAgingPrint.BringToFront()
                End If
            ' The Case text must match the node label exactly as spelled, so correcting the
            ' spelling in only one place breaks this entry.
            Case "GL Thrend" : If Access(UserId.ToString, "30004", "list") = True Then
                    frmGLThrend.Visible = True
                    frmGLThrend.BringToFront()
                End If
            Case "AR per Agent" : If Access(UserId.ToString, "30007", "list") = True Then
                    frmARperAgent.Visible = True
                    frmARperAgent.BringToFront()
                End If
            Case "Daily Sale" : If Access(UserId.ToString, "30008", "list") = True Then
                    frmDailySale.Visible = True
                    frmDailySale.BringToFront()
                End If
            Case "Weekly Sale" : If Access(UserId.ToString, "30009", "list") = True Then
                    frmWeeklySale.Visible = True
                    frmWeeklySale.BringToFront()
                End If
            Case "Monthly Sale" : If Access(UserId.ToString, "30010", "list") = True Then
                    ' Monthly Sale needs two grants: code "30010" and also "30009", the Weekly
                    ' Sale code. A user holding only 30010 gets no screen and no message.
                    If Access(UserId.ToString, "30009", "list") = True Then
                        frmMonthlySale.Visible = True
                        frmMonthlySale.BringToFront()
                    End If
                End If
            Case "Daily Collection Remittance" : If Access(UserId.ToString, "30014", "list") = True Then
                    frmRRCollectionDaily.Visible = True
                    frmRRCollectionDaily.BringToFront()
                End If
            Case "Weekly Collection Remittance" : If Access(UserId.ToString, "30015", "list") = True Then
                    frmRRCollectionWeekly.Visible = True
                    frmRRCollectionWeekly.BringToFront()
                End If
            Case "Monthly Collection Remittance" : If Access(UserId.ToString, "30016", "list") = True Then
                    frmRRCollectionMonthly.Visible = True
                    frmRRCollectionMonthly.BringToFront()
                End If
            Case "Daily Delivery Remittance" : If Access(UserId.ToString, "30011", "list") = True Then
                    frmRRDeliveryDaily.Visible = True
                    frmRRDeliveryDaily.BringToFront()
                End If
            Case "Weekly Delivery Remittance" : If Access(UserId.ToString, "30012", "list") = True Then
                    frmRRDeliveryWeekly.Visible = True
                    frmRRDeliveryWeekly.BringToFront()
                End If
            Case "Monthly Delivery Remittance" : If Access(UserId.ToString, "30013", "list") = True Then
                    frmRRDeliveryMonthly.Visible = True
                    frmRRDeliveryMonthly.BringToFront()
                End If
            Case "Reports"
                ' Reports and the three adjustment entries below open without any Access check.
                With Reports
                    .Visible = True
                    .BringToFront()
                End With
            Case "Adjustment Per Agent"
                With frmAdjustmentPerAgent
                    .Visible = True
                    .BringToFront()
                End With
            Case "Adjustment Summary"
                With frmAdjustmentSummary
                    .Visible = True
                    .BringToFront()
                End With
            Case "Adjustment Summary Type"
                ' "Adjustment Summary Type" opens frmAdjustmentPerAgentAll, not
                ' frmAdjustmentSummary.
                With frmAdjustmentPerAgentAll
                    .Visible = True
                    .BringToFront()
                End With
            Case "Invoice Deduction Per Area"
                frmInvoiceDeduction.Visible = True
                frmInvoiceDeduction.BringToFront()
        End Select
    End Sub


    ''' <summary>
    ''' Handles the third tree, which holds customer and product master data. CIS and Customer come
    ''' from ViewFactory as GenericListView; the rest are default form instances.
    ''' </summary>
    Private Sub Tree3_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles Tree3.NodeMouseClick
        Select Case e.Node.Text
            Case "CIS"
                ' CIS opens with no Access check, unlike Customer below.
                Dim frm As GenericListView = ViewFactory.getCustomerInformationView()
                frm.Visible = True
                frm.BringToFront()
            Case "Customer"
                ' This is the same Access call as elsewhere, qualified through Globals, and gated
                ' by code "30018".
                If Globals.Access(Globals.UserId.ToString(), "30018", "list") = True Then
                    Dim frm As GenericListView = ViewFactory.getCustomerListView()
                    frm.Visible = True
                    frm.BringToFront()
                End If
            ' Area Code, Channel, Agent and Driver open without any Access check.
            Case "Area Code" : With frmAreaCode
                    .Visible = True
                    .BringToFront()
                End With
            Case "Channel" : With frmChannel
                    .Visible = True
                    .BringToFront()
                End With
            Case "Agent" : With frmAgent
                    .Visible = True
                    .BringToFront()
                End With
            Case "Driver" : With frmDriver
                    .Visible = True
                    .BringToFront()
                End With
            Case "Product"
                ' Product is the only entry here that opens a form modally. After the "30017"
                ' check passes, frmPassword.ShowDialog blocks the handler until that dialog
                ' closes.
                If (Access(UserId.ToString, "30017", "list") = True) Then
                    With frmPassword
                        .ShowDialog()
                    End With
                End If
            Case "Brand"
                ' Brand, Category, Unit and Location open without any Access check.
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
            Case "Location"
                With frmLocationList
                    .Visible = True
                    .BringToFront()
                End With
        End Select
    End Sub

End Class
