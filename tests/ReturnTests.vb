Imports System.Reflection

''' <summary>
''' Warehouse and billing: returns, return invoices, spoilage, debit memos and loading summaries,
''' driven through the program's own screens and actions.
''' </summary>
Public Class ReturnTests
    ''' <summary>
    ''' Runs raw SQL and stored procedures straight against the database, both to seed rows before
    ''' each fact and to check what the screens stored.
    ''' </summary>
    Private ReadOnly dao As New BaseDao

    ''' <summary>
    ''' xUnit builds a new instance for each fact, so this seeding runs before every fact and each
    ''' one starts from the same products, parties, balances and five invoices.
    ''' </summary>
    Public Sub New()
        ' Called before the main form is shown and before any seeding SQL runs.
        TestDb.Init()
        MyProject.Forms.frmMain.Show()
        ' The inserts are guarded by NOT EXISTS, so running them again adds no duplicates. The
        ' updates reset the balances to 1000 good and 100 in BOBALANCE, which the stock checks
        ' below start from. The deletes remove every row whose reference starts with T11-, so
        ' numbers such as T11-SP1 can be saved again.
        For Each sql As String In {
            "INSERT INTO PRODUCT (PCODE, PNAME, QTYCASE, QTYLOOSE, COST_FL, COST_LS, SCHEME1, LSCH1, SCHEME2, LSCH2) SELECT 'T11P1', 'SOAP BAR', 12, 1, 120, 10, 150, 13, 140, 12 WHERE NOT EXISTS (SELECT 1 FROM PRODUCT WHERE PCODE = 'T11P1')",
            "INSERT INTO PRODUCT (PCODE, PNAME, QTYCASE, QTYLOOSE, COST_FL, COST_LS, SCHEME1, LSCH1) SELECT 'T11P2', 'SHAMPOO', 24, 1, 240, 10, 300, 13 WHERE NOT EXISTS (SELECT 1 FROM PRODUCT WHERE PCODE = 'T11P2')",
            "INSERT INTO SUPPLIER (SPCODE, SPNAME) SELECT 'T11S', 'SUPPLIER ONE' WHERE NOT EXISTS (SELECT 1 FROM SUPPLIER WHERE SPCODE = 'T11S')",
            "INSERT INTO DRIVER (DRIVERCODE, DRIVERNAME) SELECT 'T11D', 'DRIVER ONE' WHERE NOT EXISTS (SELECT 1 FROM DRIVER WHERE DRIVERCODE = 'T11D')",
            "INSERT INTO AGENT (SMCODE, SMNAME) SELECT 'T11A', 'AGENT ONE' WHERE NOT EXISTS (SELECT 1 FROM AGENT WHERE SMCODE = 'T11A')",
            "INSERT INTO CUSTOMER (CUSTCODE, CUSTNAME) SELECT 'T11C', 'CUSTOMER ONE' WHERE NOT EXISTS (SELECT 1 FROM CUSTOMER WHERE CUSTCODE = 'T11C')",
            "INSERT INTO RETURN_REASON (IDNO, TEXT) SELECT 'T11R', 'Store closed' WHERE NOT EXISTS (SELECT 1 FROM RETURN_REASON WHERE IDNO = 'T11R')",
            "UPDATE PRODUCT SET BARCODE = 'B-T11P1' WHERE PCODE = 'T11P1'",
            "UPDATE PRODUCT SET BALANCE = 1000, BOBALANCE = 100 WHERE PCODE IN ('T11P1', 'T11P2')",
            "DELETE FROM STOCKLEDGER WHERE REFERENCE LIKE 'T11-%'",
            "DELETE FROM SPOILAGE WHERE INVOICE LIKE 'T11-%'", "DELETE FROM SPOILAGE_ITEM WHERE INVOICE LIKE 'T11-%'",
            "DELETE FROM DM WHERE INVOICE LIKE 'T11-%'", "DELETE FROM DM_ITEM WHERE INVOICE LIKE 'T11-%'",
            "DELETE FROM LS_HEAD WHERE LSNO LIKE 'T11-%'", "DELETE FROM ACC_MASTER_INVOICE WHERE INVOICE LIKE 'T11-%'",
            "DELETE FROM SI_HEAD WHERE INVOICE LIKE 'T11-%'", "DELETE FROM CS WHERE INVOICE LIKE 'T11-%'",
            "DELETE FROM RETURNS WHERE INVOICE LIKE 'T11-%'", "DELETE FROM RETURN_INVOICE WHERE IDNO LIKE 'T11-%'"}
            ' Statements run one by one, in array order.
            dao.executeRawSql(sql)
        Next
        ' Creates T11-I1 to T11-I5. T11-I5 is the only one left unposted, which the loading
        ' summary facts rely on to get the message "Invoice not yet posted".
        For i As Integer = 1 To 5
            ' The net sale is i followed by "00", so i = 2 gives T11-I2 with 200. The day is
            ' written as "0" followed by i, so this loop must stay below 10.
            dao.executeRawSql(String.Format("INSERT INTO SI_HEAD (INVOICE, CUSTCODE, SMCODE, TERM, DAYS, INVDATE, NETSALE, POSTED) " &
                                            "VALUES ('T11-I{0}', 'T11C', 'T11A', 'COD', 7, '2026-01-0{0}', {0}00, '{1}')", i, If(i = 5, "0", "1")))
        Next
    End Sub

    ''' <summary>The rows of a query, a row's values joined by spaces, the rows by "|".</summary>
    Private Function Saved(sql As String) As String
        ' Lets a whole result set be compared as one string. Columns come in SELECT order and rows
        ' in the query's ORDER BY order, for example "1 T11P1 1 2|2 T11P2 0 5".
        Return String.Join("|", dao.queryRawSql(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
    End Function

    Private Function Stock(pcode As String, column As String) As Double
        ' The column name is placed in the query text as it is, so it must be a real PRODUCT
        ' column such as BALANCE or BOBALANCE.
        Return CDbl(Value("SELECT " & column & " FROM PRODUCT WHERE PCODE = '" & pcode & "'"))
    End Function

    ''' <summary>Runs the action once the form shows, as a user answers a dialog that ShowDialog waits for.</summary>
    Private Shared Sub WhenShown(form As Form, action As Action)
        ' Ticks come through the message loop, and a modal dialog keeps pumping that loop, so the
        ' action can answer a dialog while the call that opened it is still blocked.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If form.Visible Then
                                   ' The timer is stopped before the action, so the action runs
                                   ' once even if it opens another dialog or takes longer than a
                                   ' tick.
                                   t.Stop()
                                   action()
                               End If
                           End Sub
        ' This must be armed before the call that opens the form, as at 455 and 490.
        t.Start()
    End Sub

    Private Shared Function Rows(grid As DataGridView) As Integer
        ' An editable grid shows a placeholder row for new entries at the bottom, and that row is
        ' not counted.
        Return grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
    End Function

    <Fact>
    Public Sub ASpoilageIsSavedPostedAndLeavesTheGoodStock()
        Dim f = MyProject.Forms.frmSpoilage
        f.Visible = True
        f.txtNo.Text = "T11-SP1"
        Key(f.txtNo, Keys.Enter)
        f.txtFormNo.Text = "F-1"
        f.txtPreparedBy.Text = "ANA"
        f.txtReceiveBy.Text = "BEN"
        ' The code is typed in lower case and stored as T11P1. Costs are COST_FL 120 per case and
        ' COST_LS 10 per piece. The first line is 120 + 2 × 10 = 140, the second is 5 × 10 = 50,
        ' and the total is 190.
        TypeLine(f.data, "PCODE", "t11p1", "CASE", 1, "PCS", 2)
        TypeLine(f.data, "PCODE", "T11P2", "PCS", 5)
        Assert.Equal("SOAP BAR", f.data.Rows(0).Cells("PNAME").Value)
        Assert.Equal("190.00", f.txtTotal.Text)
        Assert.Equal(2, Lines(f.data))
        f.Button1.PerformClick()
        Assert.Contains("Record Save", TestDb.Messages)
        Assert.False(f.txtNo.Enabled)
        ' NUM follows grid order, and a line typed without cases stores 0.
        Assert.Equal("1 T11P1 1 2|2 T11P2 0 5", Saved("SELECT NUM, PCODE, [CASE], PCS FROM SPOILAGE_ITEM WHERE INVOICE = 'T11-SP1' ORDER BY NUM"))
        ' The stored line costs add up to the same 190 the screen showed.
        Assert.Equal(190D, CDbl(Value("SELECT SUM(TOT_COST) FROM SPOILAGE_ITEM WHERE INVOICE = 'T11-SP1'")))

        ' Saved again with a changed header and one line less.
        f.txtFormNo.Text = "F-2"
        ' The current cell is moved to the first line, so the line removed from the bound table is
        ' not the one being edited.
        f.data.CurrentCell = f.data.Rows(0).Cells("PCODE")
        CType(f.data.DataSource, DataTable).Rows(1).Delete()
        ' The second save replaces the stored lines, which leaves only T11P1.
        f.Button1.PerformClick()
        Assert.Equal("F-2", Value("SELECT FORMNO FROM SPOILAGE WHERE INVOICE = 'T11-SP1'"))
        Assert.Equal(1, CInt(Value("SELECT COUNT(*) FROM SPOILAGE_ITEM WHERE INVOICE = 'T11-SP1'")))

        ' The post screen shows F-2, so it reads the header saved second, not the first one.
        f.Button3.PerformClick()
        Dim post = MyProject.Forms.frmSpoilagePost
        Assert.Contains("F-2", post.txtInfo.Text)
        post.Button1.PerformClick()
        Assert.Contains("Spoilage posted", TestDb.Messages)
        ' The single remaining line of 1 case and 2 pieces leaves a ledger movement of -3 on GOOD
        ' stock, and the balance falls by the same 3, from 1000 to 997.
        Assert.Equal(997D, Stock("T11P1", "BALANCE"))
        Assert.Equal(-3D, CDbl(Value("SELECT SUM(QTY) FROM STOCKLEDGER WHERE MODULE = 'SPOILAGE' AND REFERENCE = 'T11-SP1' AND STOCK_TYPE = 'GOOD'")))
        ' Posting a second time is refused and the balance stays at 997, so no stock is taken
        ' twice.
        post.Button1.PerformClick()
        Assert.Contains("Spoilage # T11-SP1 is already posted", TestDb.Messages)
        Assert.Equal(997D, Stock("T11P1", "BALANCE"))

        Dim list = MyProject.Forms.frmSpoilagePostedView
        list.Visible = True
        ' LoadList fills the grid, and the find text then narrows it to this spoilage.
        list.LoadList()
        list.txtFind.Text = "T11-SP1"
        Assert.Equal(1, Rows(list.data))
        list.Button1.PerformClick()
        Dim posted = MyProject.Forms.frmSpoilagePosted
        Assert.Equal(1, Rows(posted.data))
        ' Only the first line is left, at 120 + 2 × 10 = 140.
        Assert.Equal("140.00", posted.txtTotal.Text)
        ' After Button2 clears the screen, entering a posted number is refused and the number box
        ' stays open for another number.
        f.Button2.PerformClick()
        f.txtNo.Text = "T11-SP1"
        Key(f.txtNo, Keys.Enter)
        Assert.Contains("Spoilage # T11-SP1 is already posted", TestDb.Messages)
        Assert.True(f.txtNo.Enabled)
    End Sub

    <Fact>
    Public Sub ASpoilageRefusesWhatItCannotSave()
        Dim f = MyProject.Forms.frmSpoilage
        f.Visible = True
        ' Starts from a cleared screen. Each save below fails on the first rule it breaks.
        f.Button2.PerformClick()
        f.Button1.PerformClick()
        f.txtNo.Text = "T11-SP2"
        f.Button1.PerformClick()
        ' NOPE is refused while it is being typed, so that line stays blank.
        TypeLine(f.data, "PCODE", "NOPE", "CASE", 1)
        TypeLine(f.data, "PCODE", "T11P1")
        f.Button1.PerformClick()
        ' The code is set straight on the cell, so the line now has a product with no quantity.
        f.data.Rows(0).Cells("PCODE").Value = "T11P2"
        f.Button1.PerformClick()
        ' The whole message list is compared, so each refusal must add exactly one message, in
        ' this order. The blank-row check comes before the quantity check.
        Assert.Equal({"Spoilage no is required", "Unable to save, no item found", "Product code not found",
                      "Unable to save, blank row found", "Unable to save, no quantity for T11P1"}, TestDb.Messages)
        f.Button3.PerformClick()
        Assert.Contains("Spoilage does not exist, please save the record first", TestDb.Messages)
        ' None of the refused saves wrote a header.
        Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM SPOILAGE WHERE INVOICE = 'T11-SP2'")))
    End Sub

    <Fact>
    Public Sub ADebitMemoPostsAndReopensInsideOneTransaction()
        Dim f = MyProject.Forms.frmDebitMemo
        f.Visible = True
        f.txtNo.Text = "T11-DM1"
        Key(f.txtNo, Keys.Enter)
        f.txtDMNo.Text = "DM-9"
        f.txtSpCode.Text = "T11S"
        f.txtSpName.Text = "SUPPLIER ONE"
        ' A BAD memo moves BOBALANCE and leaves BALANCE alone, as checked at 171 and 172.
        f.cboStockType.Text = "BAD"
        TypeLine(f.data, "PCODE", "T11P1", "CASE", 2)
        TypeLine(f.data, "PCODE", "T11P2", "PCS", 3)
        f.Button1.PerformClick()
        Assert.Contains("Record Save", TestDb.Messages)
        Assert.Equal("BAD", Value("SELECT STOCK_TYPE FROM DM WHERE INVOICE = 'T11-DM1'"))
        Assert.Equal("1 T11P1 2 0|2 T11P2 0 3", Saved("SELECT NUM, PCODE, [CASE], PCS FROM DM_ITEM WHERE INVOICE = 'T11-DM1' ORDER BY NUM"))

        ' A posting rolled back leaves the memo and the stock as they were.
        OpenConn()
        ' postDM runs inside a transaction the caller owns. It returns True, but after the
        ' rollback POSTED is still "0" and BOBALANCE is still 100.
        Dim tran = conn.BeginTransaction
        Assert.True(New DMDao().postDM(conn, tran, "T11-DM1", "C", "A", "", 0))
        tran.Rollback()
        conn.Close()
        Assert.Equal("0", Value("SELECT POSTED FROM DM WHERE INVOICE = 'T11-DM1'"))
        Assert.Equal(100D, Stock("T11P1", "BOBALANCE"))

        f.Button3.PerformClick()
        Dim post = MyProject.Forms.frmDMPost
        Assert.Contains("DM-9", post.txtInfo.Text)
        post.txtApproveBy.Text = "boss"
        ' The approver is stored in upper case as BOSS, and the discount text is stored as the
        ' number 5.
        post.txtDiscount.Text = "5"
        post.Button1.PerformClick()
        Assert.Contains("Debit memo posted", TestDb.Messages)
        ' Two cases of T11P1 on a BAD memo take BOBALANCE from 100 to 98.
        Assert.Equal(98D, Stock("T11P1", "BOBALANCE"))
        Assert.Equal(1000D, Stock("T11P1", "BALANCE"))
        Assert.Equal("BOSS", Value("SELECT APPROVEBY FROM DM WHERE INVOICE = 'T11-DM1' AND POSTED = '1' AND DISCOUNT = 5"))

        Dim list = MyProject.Forms.frmDMPostedView
        list.Visible = True
        list.LoadList()
        list.txtFind.Text = "DM-9"
        Assert.Equal(1, Rows(list.data))
        list.Button1.PerformClick()
        Dim posted = MyProject.Forms.frmDMPosted
        Assert.Contains("BOSS", posted.txtInfo.Text)
        ' Reopening restores BOBALANCE to 100 and removes the memo's ledger rows. They are not
        ' offset with opposite entries, so the count is 0.
        posted.Button1.PerformClick()
        Assert.Contains("Debit memo reopened", TestDb.Messages)
        Assert.Equal(100D, Stock("T11P1", "BOBALANCE"))
        Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM STOCKLEDGER WHERE REFERENCE = 'T11-DM1'")))

        ' Reopened, it can change again.
        Dim open = MyProject.Forms.frmDebitMemoView
        open.Visible = True
        open.LoadList()
        open.txtFind.Text = "T11-DM1"
        ' Opening from the list of open memos loads the memo into the entry screen with its number
        ' locked.
        open.Button1.PerformClick()
        Assert.False(f.txtNo.Enabled)
        Assert.Equal("DM-9", f.txtDMNo.Text)
        Assert.Equal(2, Lines(f.data))
        ' The supplier code is checked on save, even for a reopened memo.
        f.txtSpCode.Text = "NOPE"
        f.Button1.PerformClick()
        Assert.Contains("Supplier code not found", TestDb.Messages)
    End Sub

    ''' <summary>
    ''' Leaves the summary typed but not saved. Callers save it with Button1 and post it with
    ''' Button2. Button3 clears the screen first, so lines from an earlier call do not remain.
    ''' </summary>
    Private Function LoadingSummary(no As String, ParamArray invoices() As String) As frmLSPost
        Dim f = MyProject.Forms.frmLSPost
        f.Visible = True
        f.Button3.PerformClick()
        f.txtNo.Text = no
        Key(f.txtNo, Keys.Enter)
        ' A lower-case driver code is found by Enter and stored as T11D.
        f.txtDriverCode.Text = "t11d"
        Key(f.txtDriverCode, Keys.Enter)
        f.txtPlateNo.Text = "ABC 123"
        For Each invoice In invoices
            TypeLine(f.data, "INVOICE", invoice)
        Next
        Return f
    End Function

    <Fact>
    Public Sub ALoadingSummaryOfTwoInvoicesPostsAndOnlyAnUnpostedOneIsDeleted()
        Dim f = LoadingSummary("T11-LS1", "t11-i1", "T11-I2")
        Assert.Equal("DRIVER ONE", f.txtDriverName.Text)
        Assert.Equal("T11-I1", f.data.Rows(0).Cells("INVOICE").Value)
        Assert.Equal("T11C", f.data.Rows(0).Cells("CUSTCODE").Value)
        ' The net sales of T11-I1 and T11-I2 are 100 and 200, which makes 300.
        Assert.Equal("300.00", f.txtTotal.Text)
        f.Button1.PerformClick()
        Assert.Contains("Record Save", TestDb.Messages)
        ' LS_HEAD keeps one row per invoice, and each row carries the header's driver and POSTED
        ' flag.
        Assert.Equal(2, CInt(Value("SELECT COUNT(*) FROM LS_HEAD WHERE LSNO = 'T11-LS1' AND DRIVERCODE = 'T11D' AND POSTED = '0'")))
        Assert.Equal("1 T11-I1|2 T11-I2", Saved("SELECT NUM, INVOICE FROM LS_HEAD WHERE LSNO = 'T11-LS1' ORDER BY NUM"))
        ' The list counts 2 invoices for this summary. The detail query returns both lines. A
        ' lower-case fragment of an invoice number is enough for the search to find its summary.
        Assert.Equal(1, dao.querySP("LS001_LIST").Select("LSNO = 'T11-LS1' AND INVOICES = 2").Length)
        Assert.Equal(2, dao.querySP("LS001_DETAIL", New Dictionary(Of String, Object) From {{"@param", "T11-LS1"}}).Rows.Count)
        Assert.Equal(1, dao.querySP("LS001_SEARCH", New Dictionary(Of String, Object) From {{"@param", "i2"}}).Select("LSNO = 'T11-LS1'").Length)

        ' Posting marks both invoices as loaded and opens a receivable for each, with its net sale
        ' as the balance, such as 200 for T11-I2.
        f.Button2.PerformClick()
        Assert.Contains("Loading summary posted", TestDb.Messages)
        Assert.Equal(2, CInt(Value("SELECT COUNT(*) FROM SI_HEAD WHERE INVOICE IN ('T11-I1', 'T11-I2') AND LOADED = '1'")))
        Assert.Equal(200D, CDbl(Value("SELECT BALANCE FROM ACC_MASTER_INVOICE WHERE INVOICE = 'T11-I2'")))
        Assert.Equal(1, dao.querySP("LS001_LIST_POSTED").Select("LSNO = 'T11-LS1'").Length)

        Dim action As New LoadingSummaryAction
        Assert.False(action.actionDelete("T11-LS1"))
        Assert.Contains("Unable to delete, loading summary # T11-LS1 is already posted", TestDb.Messages)
        ' Opens the posted view, because the summary is posted.
        action.actionView("T11-LS1")
        Dim posted = MyProject.Forms.frmLSPosted
        Assert.Equal(2, Rows(posted.data))
        Assert.Contains("ABC 123", posted.txtInfo.Text)

        ' Reopened, the receivables go and the summary can be deleted.
        posted.Button1.PerformClick()
        ' Reopening removes the receivables of both invoices.
        Assert.Contains("Loading summary reopened", TestDb.Messages)
        Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM ACC_MASTER_INVOICE WHERE INVOICE IN ('T11-I1', 'T11-I2')")))
        ' Once unposted, the same view action opens the entry screen with the summary loaded and
        ' its number locked.
        action.actionView("T11-LS1")
        Assert.False(f.txtNo.Enabled)
        Assert.Equal(2, Lines(f.data))
        ' A refused confirmation returns False and deletes nothing. After consent the delete
        ' succeeds, and a third call finds no record.
        TestDb.Confirm = False
        Assert.False(action.actionDelete("T11-LS1"))
        TestDb.Confirm = True
        Assert.True(action.actionDelete("T11-LS1"))
        Assert.False(action.actionDelete("T11-LS1"))
        Assert.Equal("Loading summary entry deleted.", TestDb.Messages(TestDb.Messages.Count - 2))
        Assert.Equal("Unable to find record for loading summary number T11-LS1", TestDb.Messages.Last)
        ' A new entry opens the number box again and empties the grid.
        action.actionNew()
        Assert.True(f.txtNo.Enabled)
        Assert.Equal(0, Lines(f.data))
    End Sub

    <Fact>
    Public Sub ALoadingSummaryTakesOnlyPostedInvoicesNotLoadedElsewhere()
        Dim f = LoadingSummary("T11-LS2", "T11-I3")
        ' Saved but not posted. The invoice still counts as taken at 270.
        f.Button1.PerformClick()
        ' Cleared, so only the refusals while typing are compared.
        TestDb.Messages.Clear()
        ' T11-I3 is in T11-LS2, T11-I5 is unposted and NONE does not exist. The first T11-I4 is
        ' taken, and the second one is refused as a duplicate.
        LoadingSummary("T11-LS3", "T11-I3", "T11-I5", "NONE", "T11-I4", "T11-I4")
        Assert.Equal({"Invoice already in loading summary # T11-LS2", "Invoice not yet posted", "Invoice not found", "Invoice already in the list"}, TestDb.Messages)
        ' A refused invoice leaves its line blank, and a blank line is not saved.
        f.Button1.PerformClick()
        ' HAVING COUNT(*) = 1 returns no row unless exactly one line was stored, so this checks
        ' the count and the invoice together.
        Assert.Equal("T11-I4", Value("SELECT MAX(INVOICE) FROM LS_HEAD WHERE LSNO = 'T11-LS3' HAVING COUNT(*) = 1"))
    End Sub

    <Fact>
    Public Sub AnInvoiceReturnsFromItsLoadingSummaryUnlessCollected()
        Dim f = LoadingSummary("T11-LS4", "T11-I1", "T11-I2")
        f.Button1.PerformClick()
        f.Button2.PerformClick()
        ' A collection row for T11-I2 is enough to block its return.
        dao.executeRawSql("INSERT INTO CS (CSNO, NUM, INVOICE, CASH) VALUES ('T11-CS', 1, 'T11-I2', 10)")
        Dim c = MyProject.Forms.frmCancelLoading
        c.Visible = True
        c.txtInvoice.Text = "T11-I2"
        c.Button1.PerformClick()
        c.txtInvoice.Text = "T11-I3"
        c.Button1.PerformClick()
        c.txtInvoice.Text = "t11-i1"
        ' Enter shows where the invoice is loaded before Button1 asks for confirmation.
        Key(c.txtInvoice, Keys.Enter)
        Assert.Contains("LS T11-LS4", c.txtInfo.Text)
        c.Button1.PerformClick()
        ' Only the last four messages are compared, because saving and posting added messages
        ' before them.
        Assert.Equal({"Unable to return, invoice has entry in collection", "Invoice not Loaded or not posted to loading summary",
                      "Return invoice # T11-I1 from its loading summary?", "Invoice returned from loading summary"}, TestDb.Messages.Skip(TestDb.Messages.Count - 4))
        Assert.StartsWith("Not loaded", c.txtInfo.Text)
        ' The invoice is unloaded and its receivable is removed, while T11-I2's line stays in the
        ' summary.
        Assert.Equal("0", Value("SELECT LOADED FROM SI_HEAD WHERE INVOICE = 'T11-I1'"))
        Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM ACC_MASTER_INVOICE WHERE INVOICE = 'T11-I1'")))
        Assert.Equal(1, CInt(Value("SELECT COUNT(*) FROM LS_HEAD WHERE LSNO = 'T11-LS4'")))
    End Sub

    Private Function NewReturn(invoice As String) As frmReturn
        Dim f = MyProject.Forms.frmReturn
        f.Visible = True
        ' Button5 clears the screen. Enter on the invoice then fills the customer, agent and
        ' invoice date from the sales invoice.
        f.Button5.PerformClick()
        f.txtInvoiceNo.Text = invoice
        Key(f.txtInvoiceNo, Keys.Enter)
        Return f
    End Function

    <Fact>
    Public Sub AReturnIsSavedPostedAndPutsItsQuantitiesBackInStock()
        Dim f = NewReturn("T11-I1")
        Assert.Equal("CUSTOMER ONE", f.txtCustName.Text)
        Assert.Equal("T11A", f.txtSMCode.Text)
        Assert.Equal("01/01/2026", f.txtINVdate.Text)
        f.txtDriverCode.Text = "T11D"
        f.txtRSNo.Text = "RS-1"
        f.txtRMSNo.Text = "RMS-1"
        ' The first line's type is left empty and is stored as GOOD at 328.
        TypeLine(f.ReturnDataGridView, "PCODE", "t11p1", "CASE", 1, "PCS", 2)
        TypeLine(f.ReturnDataGridView, "PCODE", "T11P2", "TYPE", "BAD", "CASE", 1)
        Assert.Equal("SOAP BAR", f.ReturnDataGridView.Rows(0).Cells("PNAME").Value)
        ' At scheme 1 the price is SCHEME1 150 per case plus 2 × LSCH1 13, which is 176.
        Assert.Equal(176D, CDbl(f.ReturnDataGridView.Rows(0).Cells("TOT_PRICE").Value))
        ' The unit cost of one T11P2 case is COST_FL 240.
        Assert.Equal(240D, CDbl(f.ReturnDataGridView.Rows(1).Cells("TOT_UC").Value))
        ' 176 plus one T11P2 case at SCHEME1 300 gives 476.
        Assert.Equal("476.00", f.txtAmount.Text)
        f.Button1.PerformClick()
        Assert.Contains("Record Save", TestDb.Messages)
        Assert.False(f.txtInvoiceNo.Enabled)
        Assert.Equal("1 T11P1 GOOD 1 2|2 T11P2 BAD 1 0", Saved("SELECT NUM, PCODE, TYPE, [CASE], PCS FROM RETURNS WHERE INVOICE = 'T11-I1' ORDER BY NUM"))

        ' A scanned case barcode adds a case to the line of its product; saved again, the lines are replaced.
        f.btnScan.PerformClick()
        ' The barcode matches in lower case. It adds one case to the existing T11P1 line, making
        ' 2, and does not add a new line.
        f.barcodeHandlerCallBackFound("b-t11p1")
        Assert.Equal(2D, CDbl(f.ReturnDataGridView.Rows(0).Cells("CASE").Value))
        ' The save replaces the lines, so there are still two lines, and NUM 1 now holds 2 cases.
        f.Button1.PerformClick()
        Assert.Equal(2, CInt(Value("SELECT COUNT(*) FROM RETURNS WHERE INVOICE = 'T11-I1' AND POSTED = '0'")))
        Assert.Equal(2D, CDbl(Value("SELECT [CASE] FROM RETURNS WHERE INVOICE = 'T11-I1' AND NUM = 1")))
        f.Button2.PerformClick()
        Assert.Contains("RETURNS.rpt", MyProject.Forms.frmReturnPrint.CR.ReportText)

        ' Opening the post screen also brings up the credit memo print.
        f.Button6.PerformClick()
        Dim post = MyProject.Forms.frmReturnPost
        Assert.Contains("CUSTOMER ONE", post.txtInfo.Text)
        Assert.Equal(2, Rows(post.data))
        Assert.Contains("RETURNS_CM.rpt", MyProject.Forms.frmReturnCMPrint.CR.ReportText)
        post.txtCheckBy.Text = "ana"
        post.Button1.PerformClick()
        Assert.Contains("Return posted", TestDb.Messages)
        ' T11P1 gets back 2 cases and 2 pieces, so BALANCE goes from 1000 to 1004. One BAD case of
        ' T11P2 raises BOBALANCE from 100 to 101.
        Assert.Equal(1004D, Stock("T11P1", "BALANCE"))
        Assert.Equal(101D, Stock("T11P2", "BOBALANCE"))
        Assert.Equal(1D, CDbl(Value("SELECT SUM(QTY) FROM STOCKLEDGER WHERE MODULE = 'RETURN' AND REFERENCE = 'T11-I1' AND STOCK_TYPE = 'BAD'")))
        ' The checker is stored in upper case on the posted lines.
        Assert.Equal("ANA", Value("SELECT MAX(CHECKBY) FROM RETURNS WHERE INVOICE = 'T11-I1' AND POSTED = '1'"))

        ' Posted, the return can't change or go, and posting again moves no stock.
        f.Button1.PerformClick()
        Assert.Contains("Unable to save, Invoice already posted.", TestDb.Messages)
        ' Delete is called inside a committed transaction. Both lines are still there afterwards,
        ' so a posted return is not removed.
        connection.OpenConn()
        Dim tran = connection.conn.BeginTransaction
        f.Delete(tran)
        tran.Commit()
        post.Button1.PerformClick()
        Assert.Contains("Return # T11-I1 is already posted", TestDb.Messages)
        Assert.Equal(2, CInt(Value("SELECT COUNT(*) FROM RETURNS WHERE INVOICE = 'T11-I1'")))
        Assert.Equal(1004D, Stock("T11P1", "BALANCE"))

        Dim browse = MyProject.Forms.frmBrowseReturn
        browse.Visible = True
        browse.txtFind.Text = "T11-I1"
        ' The found row is made current, so Button3 opens that return.
        browse.dataHead.CurrentCell = browse.dataHead.Rows(0).Cells("invoice")
        browse.Button3.PerformClick()
        Dim posted = MyProject.Forms.frmReturnPosted
        Assert.Equal(2, Rows(posted.data))
        ' After the scan, T11P1 is 2 × 150 + 2 × 13 = 326, and adding T11P2's 300 gives 626.
        Assert.Equal("626.00", posted.txtTotal.Text)
        Dim list = MyProject.Forms.frmReturnPostedView
        list.Visible = True
        list.LoadList()
        list.txtFind.Text = "T11-I1"
        Assert.Equal(1, Rows(list.data))
    End Sub

    <Fact>
    Public Sub AReturnRefusesWhatItCannotSave()
        Dim f = NewReturn("T11-I2")
        ' The customer name is filled but the code is emptied, to reach the first refusal.
        f.txtCustCode.Text = ""
        f.Button1.PerformClick()
        f.txtCustCode.Text = "T11C"
        f.txtDriverCode.Text = "T11D"
        f.txtRSNo.Text = "RS-2"
        ' Carries driver and RS number but no RMS number, so only the slip rule fails.
        f.Button1.PerformClick()
        f.txtRMSNo.Text = "RMS-2"
        f.Button1.PerformClick()
        TypeLine(f.ReturnDataGridView, "PCODE", "NOPE", "CASE", 1)
        ' Scheme 7 is refused while it is being typed.
        TypeLine(f.ReturnDataGridView, "PCODE", "T11P1", "PS_USE", 7, "PCS", 1)
        f.Button1.PerformClick()
        Assert.Equal({"Customer code is Required.", "Return Merchandise slip no. is required.", "Unable to save, no item found",
                      "Product code not found", "Price scheme must be from 1 to 5", "Unable to save Blank row found"}, TestDb.Messages)
        ' The price is still 13, scheme 1's piece price, after scheme 7 was refused.
        Assert.Equal(13D, CDbl(f.ReturnDataGridView.Rows(1).Cells("TOT_PRICE").Value))
        ' Set straight on the cell with no lookup, so only the save check catches it.
        f.ReturnDataGridView.Rows(0).Cells("PCODE").Value = "NOPE"
        f.Button1.PerformClick()
        Assert.Contains("Unable to save, invalid product code found", TestDb.Messages)
        ' Posting before any save is refused.
        f.Button6.PerformClick()
        Assert.Contains("invoice does not exist, Please save the record first", TestDb.Messages)

        ' Saved, it is listed among the unposted returns and opens from there to change.
        f.ReturnDataGridView.Rows(0).Cells("PCODE").Value = "T11P2"
        f.Button1.PerformClick()
        f.Button5.PerformClick()
        ' Opens the list of unposted returns.
        f.Button7.PerformClick()
        Dim list = MyProject.Forms.frmRuturnView
        list.LoadList()
        list.txtFind.Text = "T11-I2"
        ' A fixed creation time is set before the return is reopened, so the check at 425 shows
        ' that saving again keeps it.
        dao.executeRawSql("UPDATE RETURNS SET CDATE = '2026-01-03 08:00' WHERE INVOICE = 'T11-I2'")
        ' Loads the found return into the entry screen with its invoice locked.
        list.Button1.PerformClick()
        Assert.Equal("T11-I2", f.txtInvoiceNo.Text)
        Assert.False(f.txtInvoiceNo.Enabled)
        Assert.Equal("RMS-2", f.txtRMSNo.Text)
        Assert.Equal(2, Lines(f.ReturnDataGridView))

        ' A line deleted there is gone after Save and Print too, and the return keeps its creation date.
        f.ReturnDataGridView.ClearSelection()
        f.ReturnDataGridView.Rows(1).Selected = True
        ' The Delete key on the selected row removes that line from the grid.
        Key(f.ReturnDataGridView, Keys.Delete)
        Assert.Equal(1, Lines(f.ReturnDataGridView))
        ' Button3 saves, and only the one remaining line is stored.
        f.Button3.PerformClick()
        Assert.Equal(1, CInt(Value("SELECT COUNT(*) FROM RETURNS WHERE INVOICE = 'T11-I2'")))
        Assert.Equal(New Date(2026, 1, 3, 8, 0, 0), CDate(Value("SELECT MAX(CDATE) FROM RETURNS WHERE INVOICE = 'T11-I2'")))

        ' A line the database refuses leaves the stored line as it was.
        f.ReturnDataGridView.Rows(0).Cells("DATEEXPIRE").Value = "soon"
        ' "soon" is not a date. After the failed save there is still one stored line.
        f.Button1.PerformClick()
        Assert.Equal(1, CInt(Value("SELECT COUNT(*) FROM RETURNS WHERE INVOICE = 'T11-I2'")))
    End Sub

    Private Function NewReturnInvoice(no As String) As frmReturnInvoice
        Dim f = MyProject.Forms.frmReturnInvoice
        f.Visible = True
        f.Button5.PerformClick()
        ' Without the automatic prefix, the typed number is stored exactly as T11-RI1.
        f.cbAutoPrefix.Checked = False
        f.txtNo.Text = no
        Key(f.txtNo, Keys.Enter)
        f.txtDCode.Text = "t11d"
        ' Enter on the driver code fills DRIVER ONE.
        Key(f.txtDCode, Keys.Enter)
        f.txtHelper.Text = "JUN"
        Return f
    End Function

    <Fact>
    Public Sub AReturnInvoiceIsListedPrintedAndCancelsTheLoading()
        ' Both invoices are loaded and posted, which a return invoice needs.
        LoadingSummary("T11-LS5", "T11-I1", "T11-I2").Button1.PerformClick()
        MyProject.Forms.frmLSPost.Button2.PerformClick()
        Dim f = NewReturnInvoice("T11-RI1")
        Assert.Equal("DRIVER ONE", f.txtDName.Text)
        TypeLine(f.Data, "invoice", "T11-I1", "r_code", "T11R")
        TypeLine(f.Data, "invoice", "T11-I2")
        f.Data.CurrentCell = f.Data.Rows(1).Cells("r_code")
        ' Armed before F1, because the key call does not return until the search screen closes.
        ' The typed code picks reason T11R for the second line.
        WhenShown(MyProject.Forms.frmCancelReturnSearch, Sub()
                                                              Dim s = MyProject.Forms.frmCancelReturnSearch
                                                              s.txtFind.Text = "T11R"
                                                              s.Button1.PerformClick()
                                                          End Sub)
        Key(f.Data, Keys.F1)
        Assert.Equal("CUSTOMER ONE", f.Data.Rows(0).Cells("custname").Value)
        ' The reason text is shown in upper case.
        Assert.Equal("STORE CLOSED", f.Data.Rows(1).Cells("reason").Value)
        f.Button1.PerformClick()
        Assert.Contains("Record save", TestDb.Messages)
        ' Each line carries the header's driver code.
        Assert.Equal("1 T11-I1 T11R T11D|2 T11-I2 T11R T11D", Saved("SELECT NUM, INVOICE, REASON, DRIVERCODE FROM RETURN_INVOICE WHERE IDNO = 'T11-RI1' ORDER BY NUM"))

        f.Button5.PerformClick()
        ' Button5 clears the screen and Button6 opens the list of return invoices.
        f.Button6.PerformClick()
        Dim list = MyProject.Forms.frmReturnInvoiceList
        list.LoadList()
        list.txtFind.Text = "T11-RI1"
        Assert.Equal(1, Rows(list.data))
        list.Button1.PerformClick()
        Assert.False(f.txtNo.Enabled)
        Assert.Equal("JUN", f.txtHelper.Text)
        Assert.Equal(2, Lines(f.Data))
        ' A line deleted there is gone after Save, and a line typed again comes back.
        f.Data.ClearSelection()
        f.Data.Rows(1).Selected = True
        ' The Delete key removes the selected second line. The save then stores only the first
        ' line.
        Key(f.Data, Keys.Delete)
        f.Button1.PerformClick()
        Assert.Equal("1 T11-I1", Saved("SELECT NUM, INVOICE FROM RETURN_INVOICE WHERE IDNO = 'T11-RI1' ORDER BY NUM"))
        TypeLine(f.Data, "invoice", "T11-I2", "r_code", "T11R")
        ' Saving an existing number reports "Record Updated".
        f.Button1.PerformClick()
        Assert.Contains("Record Updated", TestDb.Messages)
        f.Button2.PerformClick()
        ' The print selects by the return invoice's IDNO.
        Assert.Contains("IDNO = T11-RI1", MyProject.Forms.frmReturnInvoicePrint.CR.ReportText)

        ' Posted, the invoices leave their loading summary and receivable and wait as pending.
        WhenShown(MyProject.Forms.frmPostPrint, Sub() MyProject.Forms.frmPostPrint.Button1.PerformClick())
        ' Posting shows a print screen with ShowDialog, which is answered at once.
        f.Button7.PerformClick()
        Assert.Contains("Return invoice posted", TestDb.Messages)
        ' Posting removes both invoices from every loading summary and their receivables, and
        ' unloads them.
        Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM LS_HEAD WHERE INVOICE IN ('T11-I1', 'T11-I2')")))
        Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM ACC_MASTER_INVOICE WHERE INVOICE IN ('T11-I1', 'T11-I2')")))
        Assert.Equal("0", Value("SELECT LOADED FROM SI_HEAD WHERE INVOICE = 'T11-I2'"))
        list.LoadList()
        ' The list shows the posted return invoice as PENDING.
        Assert.Equal("PENDING", list.data.Rows(0).Cells("STATUS").Value)
        f.txtNo.Text = "T11-RI1"
        ' Posting the same number again is refused.
        f.Button7.PerformClick()
        Assert.Contains("Reference no is already posted", TestDb.Messages)
    End Sub

    <Fact>
    Public Sub TabFromAReturnInvoiceLinesLastCellGoesOnToTheNextLinesInvoice()
        ' A new screen, as the tree opens it: its Load hides the columns after reason.
        MyProject.Forms.frmReturnInvoice = Nothing
        ' A new screen is built, so its Load runs again.
        Dim f = MyProject.Forms.frmReturnInvoice
        f.Visible = True
        f.txtNo.Text = "T11-RI3"
        Key(f.txtNo, Keys.Enter)
        TypeLine(f.Data, "remarks", "first")
        f.Data.CurrentCell = f.Data.Rows(0).Cells("reason")
        ' Tab as the message loop hands it to the focused grid.
        Dim tab = Message.Create(f.Data.Handle, &H100, New IntPtr(Keys.Tab), IntPtr.Zero)
        f.Data.PreProcessControlMessage(tab)
        ' Lets queued messages run before the current cell is read.
        Application.DoEvents()
        Assert.Equal(1, f.Data.CurrentCell.RowIndex)
        ' Tab from the last visible cell moves to the invoice column of the next line.
        Assert.Equal("invoice", f.Data.CurrentCell.OwningColumn.Name)
    End Sub

    <Fact>
    Public Sub AReturnInvoiceTakesOnlyLoadedInvoicesNotCollected()
        LoadingSummary("T11-LS6", "T11-I3", "T11-I4").Button1.PerformClick()
        MyProject.Forms.frmLSPost.Button2.PerformClick()
        ' A collection row for T11-I4 blocks it, while T11-I3 stays free.
        dao.executeRawSql("INSERT INTO CS (CSNO, NUM, INVOICE, CASH) VALUES ('T11-CS', 1, 'T11-I4', 10)")
        ' Cleared, so only this screen's messages are compared.
        TestDb.Messages.Clear()
        Dim f = NewReturnInvoice("T11-RI2")
        TypeLine(f.Data, "invoice", "NONE")
        ' T11-I1 was never loaded in this fact.
        TypeLine(f.Data, "invoice", "T11-I1")
        TypeLine(f.Data, "invoice", "T11-I4")
        TypeLine(f.Data, "invoice", "T11-I3")
        ' The second T11-I3 is refused as a duplicate, which leaves that line blank.
        TypeLine(f.Data, "invoice", "T11-I3")
        ' The blank lines left by the refused invoices make the save fail.
        f.Button1.PerformClick()
        Assert.Equal({"Invoice not found", "Invoice not Loaded or not posted to loading summary", "Invoice already in Collection list",
                      "Invoice already in the list", "Unable to save Black item found"}, TestDb.Messages)
    End Sub
End Class
