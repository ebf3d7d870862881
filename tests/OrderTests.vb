Imports System.Reflection

''' <summary>
''' Orders and invoices: order entry with its prices, discounts and totals, saving and updating,
''' scanning, the approval lists and rights, invoicing with the credit check and the request for
''' approval, and the posted, pending, summary and manual update screens.
''' </summary>
Public Class OrderTests
    ''' <summary>
    ''' Shared helper for raw SQL. The constructor uses it, and so do tests that need rows the
    ''' screens do not write, such as the account record or an already cancelled status.
    ''' </summary>
    Private ReadOnly dao As New BaseDao

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so this setup runs before every test. Reference
    ''' rows are inserted only when missing, while T10 customers, products, invoices and stock rows
    ''' are deleted and recreated, so each test starts with no T10- orders.
    ''' </summary>
    Public Sub New()
        TestDb.Init()
        MyProject.Forms.frmMain.Show()
        ' Order matters here: customers refer to the agent, area and terms rows inserted first,
        ' and the products exist before their ledger rows and balance of 100 are set. T10C carries
        ' discounts 10 and 5 and PS 2; T10B is blocked with COD terms.
        For Each sql As String In {
            "INSERT INTO AGENT (SMCODE, SMNAME) SELECT 'T10A', 'AGENT TEN' WHERE NOT EXISTS (SELECT 1 FROM AGENT WHERE SMCODE = 'T10A')",
            "INSERT INTO AREACODE (AREACODE, CITY, PROVINCE) SELECT 'T10', 'CEBU CITY', 'CEBU' WHERE NOT EXISTS (SELECT 1 FROM AREACODE WHERE AREACODE = 'T10')",
            "INSERT INTO TERMS (CODE, DESCRIPTION, DAYS) SELECT 'T10T', 'THIRTY DAYS', 30 WHERE NOT EXISTS (SELECT 1 FROM TERMS WHERE CODE = 'T10T')",
            "INSERT INTO LOCATION (CODE, DESCRIPTION) SELECT 'T10W', 'WAREHOUSE ONE' WHERE NOT EXISTS (SELECT 1 FROM LOCATION WHERE CODE = 'T10W')",
            "DELETE FROM CUSTOMER WHERE CUSTCODE LIKE 'T10%'", "DELETE FROM PRODUCT WHERE PCODE LIKE 'T10%'",
            "DELETE FROM SI_HEAD WHERE INVOICE LIKE 'T10-%'", "DELETE FROM SI_ITEM WHERE INVOICE LIKE 'T10-%'",
            "DELETE FROM ACC_MASTER_INVOICE WHERE INVOICE LIKE 'T10-%'",
            "INSERT INTO CUSTOMER (CUSTCODE, CUSTNAME, ADDRESS1, AREACODE, SMCODE, TERMS, DISC1, DISC2, PS) VALUES ('T10C', 'STORE TEN', 'MAIN ST', 'T10', 'T10A', 'T10T', 10, 5, 2)",
            "INSERT INTO CUSTOMER (CUSTCODE, CUSTNAME, SMCODE, TERMS, BLOCK) VALUES ('T10B', 'BLOCKED STORE', 'T10A', 'COD', 1)",
            "INSERT INTO PRODUCT (PCODE, PNAME, UNIT_USE, QTYCASE, M_FL, M_LS, COST_FL, COST_LS, SCHEME1, LSCH1, SCHEME2, LSCH2, BARCODE, BARCODE_PCS) " &
                "VALUES ('T10P1', 'SOAP', 'CS', 12, 'CS', 'PC', 100, 9, 120, 11, 110, 10, 'B-T10P1', 'B-T10P1-PC')",
            "INSERT INTO PRODUCT (PCODE, PNAME, UNIT_USE, QTYCASE, M_FL, M_LS, SCHEME1, LSCH1, SCHEME2, LSCH2) " &
                "VALUES ('T10P2', 'SHAMPOO', 'CS', 24, 'CS', 'PC', 240, 12, 200, 10)",
            "DELETE FROM STOCKLEDGER WHERE PCODE LIKE 'T10%'", "UPDATE PRODUCT SET BALANCE = 100 WHERE PCODE LIKE 'T10%'",
            "INSERT INTO STOCKLEDGER (PCODE, MODULE, STOCK_TYPE, QTY) VALUES ('T10P1', 'RECEIVING', 'GOOD', 100), ('T10P2', 'RECEIVING', 'GOOD', 100)"}
            dao.executeRawSql(sql)
        Next
    End Sub

    ''' <summary>A new order on the order screen as the Order node opens it.</summary>
    Private Function NewOrder(no As String, customer As String) As frmOrder
        ' This is the form's default instance, so state from an earlier test carries over; Button5
        ' clears it to a new order before the number and customer are typed.
        Dim f = MyProject.Forms.frmOrder
        f.setMode("All")
        f.Visible = True
        f.Button5.PerformClick()
        f.txtInvoiceNo.Text = no
        ' Enter triggers the lookups: the number is checked against saved orders, and the customer
        ' code fills name, city, agent, terms and PS.
        Key(f.txtInvoiceNo, Keys.Enter)
        f.txtCustCode.Text = customer
        Key(f.txtCustCode, Keys.Enter)
        Return f
    End Function

    <Fact>
    Public Sub AnOrderIsPricedDiscountedSavedAndUpdated()
        ' The lowercase code is still found, so the customer lookup ignores case.
        Dim f = NewOrder("T10-1", "t10c")
        Assert.Equal("STORE TEN", f.txtCustomer.Text)
        Assert.Equal("CEBU CITY, CEBU", f.txtCP.Text)
        Assert.Equal("AGENT TEN", f.txtSMName.Text)
        Assert.Equal("T10T", f.cboTerm.Text)
        Assert.Equal(2D, f.txtPS.Value)
        ' Each pair names a grid column and the value typed into it on the next row.
        OrderLine(f.OrderDataGridView, "PCODE", "T10P1", "CASE", 2, "PCS", 3)
        ' PS_USE 1 prices this line at SCHEME1 240 even though the customer's PS is 2, where
        ' SCHEME2 would give 200.
        OrderLine(f.OrderDataGridView, "PCODE", "t10p2", "CASE", 1, "PS_USE", 1, "UDISC1", 10)
        Assert.Equal("SOAP", f.OrderDataGridView("PNAME", 0).Value)
        ' 2 x 110 + 3 x 10 at scheme 2 = 250; 240 at scheme 1 less 10% = 216 (24 off).
        Assert.Equal(250D, CDec(f.OrderDataGridView("TOT_PRICE", 0).Value))
        Assert.Equal(24D, CDec(f.OrderDataGridView("AMT_DISC", 1).Value))
        ' 490 sale; 466 after the line discount, less 10% (46.60) then 5% (20.97).
        Assert.Equal("490.00", f.txtSale.Text)
        ' The header discount adds the line discount to both customer discounts: 24 + 46.60 +
        ' 20.97 = 91.57, and 490 − 91.57 = 398.43 net.
        Assert.Equal("91.57", f.txtDisc.Text)
        Assert.Equal("398.43", f.txtNet.Text)
        Assert.Equal("2", f.txtCount.Text)
        ' The chosen location is stored on each saved line, which the count of T10W lines below
        ' checks.
        f.cboLocation.SelectedValue = "T10W"
        f.Button1.PerformClick()
        Assert.Contains("Record Save", TestDb.Messages)
        ' After a save the number is locked, so the next save updates this order instead of
        ' inserting another.
        Assert.False(f.txtInvoiceNo.Enabled)
        Assert.Equal(398.43, CDbl(Value("SELECT NETSALE FROM SI_HEAD WHERE INVOICE = 'T10-1'")))
        ' DC joins the customer's DISC1 10 and DISC2 5 with a third discount of 0.
        Assert.Equal("10/5/0", Value("SELECT DC FROM SI_HEAD WHERE INVOICE = 'T10-1'"))
        Assert.Equal(2L, CLng(Value("SELECT COUNT(*) FROM SI_ITEM WHERE INVOICE = 'T10-1' AND LOCATION = 'T10W'")))

        ' Updated: a quantity and a discount change, the lines stay.
        f.OrderDataGridView("CASE", 0).Value = 3
        ' The cleared second discount is written as 0 to DISCOUNT2 on the update.
        f.txtDisc2.Text = "0"
        f.Button1.PerformClick()
        Assert.Equal(2L, CLng(Value("SELECT COUNT(*) FROM SI_ITEM WHERE INVOICE = 'T10-1'")))
        ' 3 cases × 110 + 3 pieces × 10 = 360 at scheme 2. The line count stays 2, so the update
        ' rewrites the lines rather than appending to them.
        Assert.Equal(360D, CDec(Value("SELECT TOT_PRICE FROM SI_ITEM WHERE INVOICE = 'T10-1' AND NUM = 1")))
        Assert.Equal(0D, CDec(Value("SELECT DISCOUNT2 FROM SI_HEAD WHERE INVOICE = 'T10-1'")))

        ' Opened again from its number.
        f.Button5.PerformClick()
        Assert.Equal(1, f.OrderDataGridView.Rows.Count)
        f.txtInvoiceNo.Text = "T10-1"
        Key(f.txtInvoiceNo, Keys.Enter)
        Assert.False(f.txtInvoiceNo.Enabled)
        Assert.Equal("T10P1", f.OrderDataGridView("PCODE", 0).Value)
        Assert.Equal("T10W", f.cboLocation.Text)
        ' The reloaded sale is 360 + 240 = 600, which shows the updated quantity was saved.
        Assert.Equal("600.00", f.txtSale.Text)
    End Sub

    ''' <summary>A scanned case barcode puts its product on the order's blank line, then adds a case to it.</summary>
    <Fact>
    Public Sub AScannedBarcodeAddsToItsProductsLine()
        Dim f = MyProject.Forms.frmOrder
        f.setMode("All")
        f.Visible = True
        f.Button5.PerformClick()
        ' Scanning is refused until an invoice number has been entered.
        f.btnScan.PerformClick()
        Assert.Contains("Invoice no is required", TestDb.Messages)
        f = NewOrder("T10-2", "T10C")
        f.btnScan.PerformClick()
        ' Both spellings find the case barcode. The first fills the blank row with SOAP and the
        ' second adds a case to that row, so 2 cases at SCHEME2 110 give 220.
        For Each code As String In {"B-T10P1", "b-t10p1"}
            f.txtBarcodeInput.Text = code
            Key(f.txtBarcodeInput, Keys.Enter)
        Next
        Assert.Equal("SOAP", f.OrderDataGridView("PNAME", 0).Value)
        Assert.Equal(2, CInt(f.OrderDataGridView("CASE", 0).Value))
        Assert.Equal("220.00", f.txtSale.Text)
        ' Clicking again stops scanning, so the shared form is not left in scan mode.
        f.btnScan.PerformClick()
    End Sub
    ''' <summary>Asks for approval in the request dialog when it opens, and keeps its message.</summary>
    Private WithEvents dialogTimer As New Timer With {.Interval = 50}
    ''' <summary>
    ''' Holds the request dialog's label text, or Nothing when no dialog appeared during the last
    ''' Invoice call.
    ''' </summary>
    Private requestMessage As String

    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, including inside a modal dialog's loop, which
    ''' lets this handler reach a dialog opened by a blocking button click. It stops before clicking
    ''' so a dialog is answered once. ToList copies OpenForms first because clicking may close the
    ''' form and change that collection.
    ''' </summary>
    Private Sub dialogTimer_Tick(sender As Object, e As EventArgs) Handles dialogTimer.Tick
        For Each d In Application.OpenForms.OfType(Of frmRequestInvoiceDialog).ToList()
            If d.Visible Then
                dialogTimer.Stop()
                requestMessage = d.lblMessage.Text
                d.Button1.PerformClick()
            End If
        Next
    End Sub

    ''' <summary>A saved order with one line.</summary>
    Private Sub SavedOrder(no As String, customer As String)
        Dim f = NewOrder(no, customer)
        OrderLine(f.OrderDataGridView, "PCODE", "T10P2", "CASE", 1)
        f.Button1.PerformClick()
    End Sub

    ''' <summary>The invoice screen's Invoice button for the order, the request dialog answered.</summary>
    Private Function Invoice(no As String) As frmInvoice
        Dim inv = MyProject.Forms.frmInvoice
        inv.Visible = True
        inv.txtNO.Text = no
        Key(inv.txtNO, Keys.Enter)
        ' Reset here so tests can assert Nothing when the Invoice click shows no request dialog.
        requestMessage = Nothing
        dialogTimer.Start()
        inv.Button1.PerformClick()
        ' Stopped even when no dialog appeared, so the timer cannot answer a dialog opened by some
        ' later step.
        dialogTimer.Stop()
        Return inv
    End Function

    ''' <summary>
    ''' setMode chooses which list the view shows, such as pending or approved, and refreshList
    ''' reloads it; the INVOICE value of each row is returned.
    ''' </summary>
    Private Function Listed(view As frmOrderView, mode As String) As String()
        view.setMode(mode)
        view.Visible = True
        view.refreshList()
        Return view.data.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("INVOICE").Value)).ToArray()
    End Function

    ''' <summary>
    ''' First throws when the invoice is not listed, which fails the test at this point. Setting
    ''' CurrentCell selects the row that the view's buttons act on.
    ''' </summary>
    Private Shared Sub Pick(view As frmOrderView, no As String)
        view.data.CurrentCell = view.data.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("INVOICE").Value) = no).Cells("INVOICE")
    End Sub

    <Fact>
    Public Sub ABlockedCustomersOrderIsInvoicedOnceApproved()
        ' T10B is the blocked customer from setup, and T10-4 for T10C serves as the unblocked
        ' case.
        SavedOrder("T10-3", "T10B")
        SavedOrder("T10-4", "T10C")
        ' The first invoice attempt for a blocked customer shows the request dialog with the
        ' reason, creates the request, clears the number and marks the head PENDING.
        Dim inv = Invoice("T10-3")
        Assert.Equal("customer is blocked", requestMessage)
        Assert.Contains("Request for approval created", TestDb.Messages)
        Assert.Equal("", inv.txtNO.Text)
        Assert.Equal("PENDING", Value("SELECT APPROVAL_STATUS FROM SI_HEAD WHERE INVOICE = 'T10-3'"))
        ' A second attempt while the order is pending shows no dialog and only refuses.
        Invoice("T10-3")
        Assert.Null(requestMessage)
        Assert.Contains("Cannot proceed, customer is blocked. The order waits for approval.", TestDb.Messages)

        ' Credit and collection's pending list: refused without the role, approved with it.
        Dim view = MyProject.Forms.frmOrderView
        Assert.Contains("T10-3", Listed(view, "CNC_PENDING"))
        Assert.True(view.data.Columns("UNPAID").Visible)
        Pick(view, "T10-3")
        ' The clerk lacks the approval right. ADMIN is signed in again before the assertions, so
        ' every later step runs as ADMIN.
        TestDb.SignIn("CLERK", "CLERK")
        view.Button3.PerformClick()
        TestDb.SignIn("ADMIN", "ADMINISTRATOR")
        Assert.Contains("You are not allowed to approve orders", TestDb.Messages)
        Assert.Equal("PENDING", Value("SELECT APPROVAL_STATUS FROM SI_HEAD WHERE INVOICE = 'T10-3'"))
        view.Button3.PerformClick()
        Assert.Contains("Order T10-3 approved", TestDb.Messages)
        ' Approval moves the order from the pending list to the approved one. In approved mode the
        ' UNPAID column is hidden and the approve button is disabled.
        Assert.DoesNotContain("T10-3", Listed(view, "CNC_PENDING"))
        Assert.Contains("T10-3", Listed(view, "APPROVED"))
        Assert.False(view.data.Columns("UNPAID").Visible)
        Assert.False(view.Button3.Enabled)

        ' Invoiced and printed; the other customer's order needs no approval.
        Invoice("T10-3")
        ' Once approved, the order is invoiced and sent to the printer.
        Assert.Contains("Order T10-3 invoiced", TestDb.Messages)
        Assert.Contains("Data has been send to printer", TestDb.Messages)
        Invoice("T10-4")
        Assert.Null(requestMessage)
        ' Both invoices are posted under the signed-in ADMIN.
        Assert.Equal(2L, CLng(Value("SELECT COUNT(*) FROM SI_HEAD WHERE INVOICE IN ('T10-3', 'T10-4') AND POSTED = '1' AND PUSERID = 'ADMIN'")))
        ' Invoicing an already posted order is refused.
        Invoice("T10-4")
        Assert.Contains("Invoice is already posted", TestDb.Messages)

        ' The posted invoice: listed, opened, printed; the order screen no longer saves it.
        Dim list = MyProject.Forms.frmOrderPostView
        list.Visible = True
        ' Typing in the find box filters the list without any button click.
        list.txtFind.Text = "T10-3"
        Assert.Equal(1, list.data.Rows.Count)
        list.data.CurrentCell = list.data("INVOICE", 0)
        list.Button1.PerformClick()
        Dim posted = MyProject.Forms.frmorderPost
        Assert.Contains("BLOCKED STORE", posted.txtCustomer.Text)
        ' 240 is one case of T10P2 at its SCHEME1 price, with no customer discounts on T10B.
        Assert.Equal("240.00", posted.txtNet.Text)
        Assert.Equal(1, posted.data.Rows.Count)
        ' T10-5 has no posted invoice in this test, since the constructor deleted every T10- head.
        posted.txtNo.Text = "T10-5"
        Key(posted.txtNo, Keys.Enter)
        Assert.Contains("Posted invoice not found", TestDb.Messages)
        Dim f = MyProject.Forms.frmOrder
        f.Button5.PerformClick()
        f.txtInvoiceNo.Text = "T10-3"
        Key(f.txtInvoiceNo, Keys.Enter)
        ' A posted order can still be opened on the order screen, but saving it is refused.
        f.Button1.PerformClick()
        Assert.Contains("Unable to save, Invoice already posted.", TestDb.Messages)
    End Sub

    <Fact>
    Public Sub ADisapprovedOrderCanBeRequestedAgain()
        ' The blocked customer's order goes to PENDING on its first invoice attempt.
        SavedOrder("T10-5", "T10B")
        Invoice("T10-5")
        Dim view = MyProject.Forms.frmOrderView
        Listed(view, "PENDING")
        Pick(view, "T10-5")
        ' Button2 opens the picked order on the order screen, where Button8, the disapprove
        ' button, is visible for a pending order.
        view.Button2.PerformClick()
        Dim f = MyProject.Forms.frmOrder
        Assert.Equal("T10-5", f.txtInvoiceNo.Text)
        Assert.True(f.Button8.Visible)
        TestDb.SignIn("CLERK", "CLERK")
        f.Button8.PerformClick()
        TestDb.SignIn("ADMIN", "ADMINISTRATOR")
        Assert.Contains("You are not allowed to disapprove orders", TestDb.Messages)
        ' Confirm False answers no to the disapprove prompt, so the status stays PENDING.
        TestDb.Confirm = False
        f.Button8.PerformClick()
        Assert.Equal("PENDING", Value("SELECT APPROVAL_STATUS FROM SI_HEAD WHERE INVOICE = 'T10-5'"))
        TestDb.Confirm = True
        f.Button8.PerformClick()
        Assert.Contains("Order T10-5 disapproved", TestDb.Messages)
        Assert.Contains("DISAPPROVED", f.txtStatus.Text)
        Assert.Contains("T10-5", Listed(view, "CNC_DISAPPROVED"))
        ' After disapproval no request is open, so Button9 refuses.
        f.Button9.PerformClick()
        Assert.Contains("Order has no request for approval", TestDb.Messages)
        ' Invoicing a disapproved order raises a fresh request and puts it back on the pending
        ' list.
        Invoice("T10-5")
        Assert.Equal("customer is blocked", requestMessage)
        Assert.Contains("T10-5", Listed(view, "PENDING"))
    End Sub

    <Fact>
    Public Sub PendingOrdersTheSummaryAndTheManualUpdate()
        ' T10-6 is only saved while T10-7 is invoiced, so only T10-6 should appear among pending
        ' orders.
        SavedOrder("T10-6", "T10C")
        SavedOrder("T10-7", "T10C")
        Invoice("T10-7")
        Dim pending = MyProject.Forms.frmPending
        pending.Visible = True
        pending.LoadList()
        ' The filter narrows the grid to this test's orders, and T10-6's index in the filtered
        ' grid picks its row.
        pending.txtFind.Text = "T10-"
        Dim listed = pending.data.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("INVOICE").Value)).ToList()
        Assert.Contains("T10-6", listed)
        Assert.DoesNotContain("T10-7", listed)
        pending.data.CurrentCell = pending.data("INVOICE", listed.IndexOf("T10-6"))
        ' Opening a pending order loads it with its number locked.
        pending.Button2.PerformClick()
        Assert.Equal("T10-6", MyProject.Forms.frmOrder.txtInvoiceNo.Text)
        Assert.False(MyProject.Forms.frmOrder.txtInvoiceNo.Enabled)

        Dim summary = MyProject.Forms.frmInvSummary
        summary.Visible = True
        summary.date1.Value = Today
        summary.date2.Value = Today
        summary.Button1.PerformClick()
        Assert.Contains("T10-7", summary.data.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("INVOICE").Value)))
        ' The total is compared with a database sum over every posted, uncancelled invoice dated
        ' today, because other invoices from today may exist. The date range is half-open, from
        ' today up to tomorrow.
        Assert.Equal(Format(CDec(Value("SELECT SUM(NETSALE) FROM SI_HEAD WHERE POSTED = '1' AND ISNULL(STATUS, '') <> 'CANCELLED' AND INVDATE >= '" & Format(Today, "yyyy-MM-dd") & "' AND INVDATE < '" & Format(Today.AddDays(1), "yyyy-MM-dd") & "'")), "#,##0.00"), summary.txtTotal.Text)
        ' A day with no invoices gives an empty grid and a total of 0.00.
        summary.date1.Value = Today.AddDays(1)
        summary.date2.Value = Today.AddDays(1)
        summary.Button1.PerformClick()
        Assert.Equal(0, summary.data.Rows.Count)
        Assert.Equal("0.00", summary.txtTotal.Text)

        ' Manual update of the invoiced order's head and its cancelling.
        dao.executeRawSql("INSERT INTO ACC_MASTER_INVOICE (INVOICE, CUSTCODE, NETSALE, BALANCE, CASHCOLLECTION, CHECKCOLLECTION, ADJUSTMENT, DEDUCTION, LOADDATE) " &
                          "VALUES ('T10-7', 'T10C', 398.43, 150, 248.43, 0, 0, 0, GETDATE())")
        ' The account record inserted above gives T10-7 a balance of 150 for this screen to show.
        ' T10-6 was never invoiced, so it is not found.
        Dim m = MyProject.Forms.frmManualInvoice
        m.Visible = True
        m.txtno.Text = "T10-6"
        Key(m.txtno, Keys.Enter)
        Assert.Contains("no record found", TestDb.Messages)
        ' The lowercase number is found, and the terms and the account balance load.
        m.txtno.Text = "t10-7"
        Key(m.txtno, Keys.Enter)
        Assert.Equal("T10T", m.txtTerms.Text)
        Assert.Equal(150, Val(m.txtbal.Text))
        m.txtTerms.Text = "COD"
        ' Saving writes the changed terms to the head's TERM column.
        m.Button1.PerformClick()
        Assert.Contains("Invoice Updated", TestDb.Messages)
        Assert.Equal("COD", Value("SELECT TERM FROM SI_HEAD WHERE INVOICE = 'T10-7'"))
        ' The second tab cancels invoices by number and refuses unknown ones.
        m.TabControl1.SelectedTab = m.TabPage2
        m.txtInvoice.Text = "NOPE"
        m.Button4.PerformClick()
        Assert.Contains("Invoice not found", TestDb.Messages)
        m.txtInvoice.Text = "T10-7"
        ' Cancelling sets STATUS to CANCELLED and zeroes the account balance; a second cancel is
        ' refused.
        m.Button4.PerformClick()
        Assert.Contains("Cancel invoice sucess", TestDb.Messages)
        Assert.Equal("CANCELLED", Value("SELECT STATUS FROM SI_HEAD WHERE INVOICE = 'T10-7'"))
        Assert.Equal(0D, CDec(Value("SELECT BALANCE FROM ACC_MASTER_INVOICE WHERE INVOICE = 'T10-7'")))
        m.txtInvoice.Text = "T10-7"
        m.Button4.PerformClick()
        Assert.Contains("Invoice already cancelled", TestDb.Messages)
        ' A cancelled invoice is no sale: the summary of its date leaves it out.
        summary.date1.Value = CDate(Value("SELECT INVDATE FROM SI_HEAD WHERE INVOICE = 'T10-7'"))
        ' The invoice's own date is used, so the check holds even if it differs from today.
        summary.date2.Value = summary.date1.Value
        summary.Button1.PerformClick()
        Assert.DoesNotContain("T10-7", summary.data.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("INVOICE").Value)))
    End Sub

    <Fact>
    Public Sub ACancelledOrderIsNotSavedAgain()
        SavedOrder("T10-9", "T10C")
        ' The status is set directly because this test only needs an order that is already
        ' cancelled.
        dao.executeRawSql("UPDATE SI_HEAD SET STATUS = 'CANCELLED', CANCEL_REASON = 'WRONG' WHERE INVOICE = 'T10-9'")
        Dim f = MyProject.Forms.frmOrder
        f.Button5.PerformClick()
        f.txtInvoiceNo.Text = "T10-9"
        Key(f.txtInvoiceNo, Keys.Enter)
        ' Saving a cancelled order is refused, and its status is left as it was.
        f.Button1.PerformClick()
        Assert.Contains("Order is cancelled", TestDb.Messages)
        Assert.Equal("CANCELLED", Value("SELECT STATUS FROM SI_HEAD WHERE INVOICE = 'T10-9'"))
    End Sub

    <Fact>
    Public Sub AnOrderRefusesWhatItCannotSave()
        ' With an empty number and an unknown customer, the customer lookup reports at once.
        Dim f = NewOrder("", "NOPE")
        Assert.Contains("Customer code not found.", TestDb.Messages)
        ' The save checks run in order: number, customer, agent, then items. Each is fixed in turn
        ' to reach the next.
        f.Button1.PerformClick()
        Assert.Contains("Invoice no is required.", TestDb.Messages)
        f.txtInvoiceNo.Text = "T10-8"
        f.Button1.PerformClick()
        ' The save repeats the customer check, so the same message appears a second time.
        Assert.Equal(2, TestDb.Messages.Where(Function(m) m = "Customer code not found.").Count)
        f.txtCustCode.Text = "T10C"
        Key(f.txtCustCode, Keys.Enter)
        f.txtSMCode.Text = "NOPE"
        Key(f.txtSMCode, Keys.Enter)
        f.Button1.PerformClick()
        ' The agent is reported once on Enter and again on save.
        Assert.Equal(2, TestDb.Messages.Where(Function(m) m = "Agent code not found.").Count)
        f.txtSMCode.Text = "T10A"
        f.Button1.PerformClick()
        ' With the header valid, an empty grid is refused.
        Assert.Contains("Unable to save, no item found", TestDb.Messages)
        OrderLine(f.OrderDataGridView, "PCODE", "NOPE", "CASE", 1)
        Assert.Contains("Product code not found.", TestDb.Messages)
        ' Button3 also refuses while a line holds an unknown product.
        f.Button3.PerformClick()
        Assert.Contains("Unable to save, invalid product code found", TestDb.Messages)
        ' Printing and Button6 both need a saved order, and nothing was written for T10-8.
        f.Button2.PerformClick()
        Assert.Contains("No record found to print, save first", TestDb.Messages)
        f.Button6.PerformClick()
        Assert.Contains("Order not found, save first", TestDb.Messages)
        Assert.Equal(0L, CLng(Value("SELECT COUNT(*) FROM SI_HEAD WHERE INVOICE = 'T10-8'")))
        Dim inv = MyProject.Forms.frmInvoice
        inv.Visible = True
        ' Blank clears the screen so that the empty-number check is reached.
        inv.Blank()
        inv.Button1.PerformClick()
        Assert.Contains("Order no. is required", TestDb.Messages)
        inv.txtNO.Text = "T10-8"
        ' The unsaved T10-8 is not found on the invoice screen either.
        Key(inv.txtNO, Keys.Enter)
        Assert.Contains("Order not found", TestDb.Messages)
    End Sub
End Class
