Imports System.Reflection
Imports CrystalDecisions.CrystalReports.Engine

Public Class PurchasingTests
    ''' <summary>
    ''' Shared raw-SQL helper: the constructor seeds data through it, and the tests read saved rows
    ''' back through it.
    ''' </summary>
    Private dao As New BaseDao

    Public Sub New()
        TestDb.Init()
        MyProject.Forms.frmMain.Show()
        ' A supplier with two active products and one inactive, caps of 20% on the order discounts.
        For Each s As String In {"DELETE FROM PRODUCT WHERE SPCODE = 'TPO'", "DELETE FROM SUPPLIER WHERE SPCODE = 'TPO'",
                         "INSERT INTO SUPPLIER (SPCODE, SPNAME, CONTACT, TERMS) VALUES ('TPO', 'TPO TRADING', 'JUAN', 'COD')",
                         "INSERT INTO PRODUCT (PCODE, PNAME, SPCODE, M_FL, M_LS, QTYLOOSE, SCHEME1, LSCH1, LOCKNA, BUFFER_CASE) VALUES ('TPO001', 'SOAP', 'TPO', 'CS', 'PC', 24, 100, 5, '1', 10)",
                         "INSERT INTO PRODUCT (PCODE, PNAME, SPCODE, M_FL, M_LS, QTYLOOSE, SCHEME1, LSCH1, LOCKNA, BUFFER_CASE) VALUES ('TPO002', 'SHAMPOO', 'TPO', 'CS', 'PC', 12, 240, 25, '1', 4)",
                         "INSERT INTO PRODUCT (PCODE, PNAME, SPCODE, M_FL, M_LS, QTYLOOSE, SCHEME1, LSCH1, LOCKNA, BUFFER_CASE) VALUES ('TPO003', 'OLD SOAP', 'TPO', 'CS', 'PC', 24, 90, 4, '0', 0)",
                         "DELETE FROM MAX_DISCOUNT WHERE MODULE = 2",
                         "INSERT INTO MAX_DISCOUNT (MODULE, DISC_LEVEL, RATE) VALUES (2, 1, 20)",
                         "INSERT INTO MAX_DISCOUNT (MODULE, DISC_LEVEL, RATE) VALUES (2, 2, 20)",
                         "INSERT INTO MAX_DISCOUNT (MODULE, DISC_LEVEL, RATE) VALUES (2, 3, 20)"}
            ' xUnit runs the constructor again for every test, and each row here is deleted before
            ' it is inserted. So every test starts from the same supplier, the same three products
            ' and the same MAX_DISCOUNT rows, and a rerun does not collide with rows left by the
            ' last one.
            dao.executeRawSql(s)
        Next
    End Sub

    ''' <summary>
    ''' Types a value into a grid cell as a user would: edit, then leave the cell. A missing line is
    ''' added to the bound table and the grid bound again (Mono's grid adds blank rows for a row added
    ''' to its bound table, and entering its new-row line does the same).
    ''' </summary>
    Private Shared Sub Edit(g As DataGridView, row As Integer, column As String, value As Object)
        Dim t As DataTable = g.DataSource
        ' A line is added only when the row index is past the table's end; editing an existing row
        ' leaves the binding as it is.
        If t.Rows.Count <= row Then
            t.Rows.Add()
            ' In WinForms, setting DataSource to the table it already holds does nothing. The
            ' source is cleared first so that the grid rebuilds its rows from the table, including
            ' the row just added.
            g.DataSource = Nothing
            g.DataSource = t
        End If
        ' Lets the rebinding and any pending grid messages finish before the cell is typed into.
        Application.DoEvents()
        TypeIn(g, row, column, value)
    End Sub

    ''' <summary>A new order for TPO: its number, supplier, deliver-to and order discounts 10/5/2.</summary>
    Private Function NewOrder() As frmPurchase
        ' The default instance is shared by every test that uses it, so newPurchases is called on
        ' it before any field is filled.
        Dim f = MyProject.Forms.frmPurchase
        f.Show()
        f.newPurchases()
        ' Enter is pressed on the number field before the supplier is set. The first test then
        ' expects the field to hold a number starting with PO.
        Key(f.txtNo, Keys.Enter)
        ' The code is typed in lower case. The first test expects TPO's name and terms after
        ' Enter, so the lookup matches either case.
        f.txtSpcode.Text = "tpo"
        Key(f.txtSpcode, Keys.Enter)
        f.cboCompany.Text = "01"
        ' Each of the three order discounts is below the 20 seeded in MAX_DISCOUNT.
        f.txtDisc1.Text = "10" : f.txtDisc2.Text = "5" : f.txtDisc3.Text = "2"
        Return f
    End Function

    <Fact>
    Public Sub PurchaseOrderTotalsWithDiscountsSavesListsAndPrints()
        Dim f = NewOrder()
        Dim no As String = f.txtNo.Text
        Assert.StartsWith("PO", no)
        Assert.Equal("TPO TRADING", f.txtSpname.Text)
        Assert.Equal("COD", f.cboTerms.Text)
        ' A code before a quantity is refused; then 10 cases of soap and 4 pieces of shampoo.
        Edit(f.Data, 0, "PCODE", "TPO001")
        Assert.Equal("Quantity is required first", TestDb.Messages.Last)
        Edit(f.Data, 0, "CASE", 10)
        ' The same code is entered again, now in lower case and after the quantity. The UNIT check
        ' below shows it was accepted this time.
        Edit(f.Data, 0, "PCODE", "tpo001")
        ' Row 1 is past the table's end, so Edit adds the line. This quantity is in pieces, and
        ' the line's unit becomes PC.
        Edit(f.Data, 1, "PCS", 4)
        Edit(f.Data, 1, "PCODE", "TPO002")
        Assert.Equal("CS", f.Data("UNIT", 0).Value)
        ' Worked through: 10 cases at SCHEME1 100 is 1000. The order discounts of 10%, 5% and 2%,
        ' taken one after another, give 900, then 855, then 837.90.
        Assert.Equal(837.9, CDbl(f.Data("NET", 0).Value), 2)
        Assert.Equal("PC", f.Data("UNIT", 1).Value)
        ' 4 pieces at LSCH1 25 give 100. After the same three discounts this line's net is 83.79.
        Assert.Equal(100.0, CDbl(f.Data("TOTAL", 1).Value), 2)
        f.Button1.PerformClick()
        Assert.Equal("Purchase saved!", TestDb.Messages.Last)
        ' Footer after the save: gross 1000 + 100 = 1,100.00, net 837.90 + 83.79 = 921.69, and the
        ' 178.31 between them is the discount.
        Assert.Equal("1,100.00", f.txtTotal.Text)
        Assert.Equal("178.31", f.txtDiscount.Text)
        Assert.Equal("921.69", f.txtNet.Text)
        Assert.Equal("2", f.txtCount.Text)
        ' The saved lines must add up to the same net as the screen shows.
        Assert.Equal(921.69, CDbl(Value("SELECT SUM(NET) FROM PURCHASES_ITEM WHERE INVOICE = '" & no & "'")), 2)
        ' Each saved line is joined as NUM:PCODE:CASE:PCS. Lines are numbered from 1 in entry
        ' order, and the unused quantity of a line is stored as 0.
        Assert.Equal({"1:TPO001:10:0", "2:TPO002:0:4"}, dao.queryRawSql("SELECT NUM, PCODE, [CASE], PCS FROM PURCHASES_ITEM WHERE INVOICE = '" & no & "' ORDER BY NUM").Rows.Cast(Of DataRow).Select(Function(r) String.Join(":", r.ItemArray)))

        ' The open list holds it; picking it reloads the order.
        f.newPurchases()
        Dim list = MyProject.Forms.frmPurchaseList
        list.setPostMode(False)
        list.Visible = True
        ' The row is found by its invoice number, since other orders may be listed too.
        Dim row = list.Data.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("INVOICE").Value.ToString = no)
        ' The handler is private, so it is found by reflection. It is called with column 0 and the
        ' row's index, the same arguments a real double-click passes.
        list.GetType().GetMethod("Data_CellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {list.Data, New DataGridViewCellEventArgs(0, row.Index)})
        Assert.Equal(no, f.txtNo.Text)
        Assert.Equal("921.69", f.txtNet.Text)

        ' Button2 prints; the viewer of frmPurchasePrint must then hold the purchase order
        ' template.
        f.Button2.PerformClick()
        Dim doc As ReportDocument = MyProject.Forms.frmPurchasePrint.CR.ReportSource
        Assert.EndsWith("PURCHASE_ORDER.rpt", doc.FileName)
        ' Both windows are default instances shared with later tests, so they are hidden rather
        ' than left open.
        list.Hide()
        MyProject.Forms.frmPurchasePrint.Hide()
    End Sub

    <Fact>
    Public Sub PostingRefusesInactiveProductThenPostsAndReopens()
        Dim f = NewOrder()
        Dim no As String = f.txtNo.Text
        ' TPO003 was seeded with LOCKNA '0'. The program asks before accepting it, and the line is
        ' kept, as the posting refusal below shows.
        Edit(f.Data, 0, "CASE", 2)
        Edit(f.Data, 0, "PCODE", "TPO003")
        Assert.Equal("Inactive product, sure to proceed?", TestDb.Messages.Last)
        Edit(f.Data, 1, "CASE", 1)
        Edit(f.Data, 1, "PCODE", "TPO001")
        f.Button1.PerformClick()
        Assert.Equal("Purchase saved!", TestDb.Messages.Last)
        ' Button6 opens the posting window, whose Button2 attempts the posting.
        f.Button6.PerformClick()
        Dim post = MyProject.Forms.frmPurchasePost
        post.Button2.PerformClick()
        Assert.Equal("Unable to post, inactive product TPO003 found.", TestDb.Messages.Last)
        ' The refusal leaves POSTED false in the table.
        Assert.False(CBool(Value("SELECT POSTED FROM PURCHASES WHERE INVOICE = '" & no & "'")))

        ' TPO003 is given LOCKNA '1', the value the active products were seeded with, so the same
        ' posting window can try again.
        dao.executeRawSql("UPDATE PRODUCT SET LOCKNA = '1' WHERE PCODE = 'TPO003'")
        post.txtRemarks.Text = "ok"
        post.Button2.PerformClick()
        Assert.Equal("Purchase Order posted!", TestDb.Messages.Last)
        Assert.Equal("MANAGER", Value("SELECT APPROVED_BY FROM PURCHASES WHERE INVOICE = '" & no & "'"))
        ' Once the order is posted, Button1 is hidden and Button8 is shown.
        Assert.False(f.Button1.Visible)
        Assert.True(f.Button8.Visible)
        Dim list = MyProject.Forms.frmPurchaseList
        ' In post mode, the list must include the order just posted.
        list.setPostMode(True)
        Assert.Contains(no, list.Data.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("INVOICE").Value.ToString))
        list.Hide()

        ' Button8 undoes the posting, as the POSTED check after it shows.
        f.Button8.PerformClick()
        Assert.False(CBool(Value("SELECT POSTED FROM PURCHASES WHERE INVOICE = '" & no & "'")))
        ' The order is reloaded by its number before Button10 deletes it.
        f.loadFromList(no)
        f.Button10.PerformClick()
        Assert.Equal("Sure to delete Purchase Order?", TestDb.Messages.Last)
        ' The question is raised and the row is gone afterwards, so the delete went ahead past the
        ' confirmation.
        Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM PURCHASES WHERE INVOICE = '" & no & "'")))
    End Sub
    <Fact>
    Public Sub DeliveryDateUpdatesEveryEntryOfTheSupplierInvoice()
        ' Rerunnable: the supplier invoice's entries are removed, then two are inserted under
        ' different reference numbers with the same receiving date.
        dao.executeRawSql("DELETE FROM PURCHASE_BOOK WHERE SP_INVOICE = 'TSI-1'")
        dao.executeRawSql("INSERT INTO PURCHASE_BOOK (REFERENCE_NO, SPCODE, SP_INVOICE, RECEIVING_DATE) VALUES ('TPB-1', 'TPO', 'TSI-1', '2024-01-05')")
        dao.executeRawSql("INSERT INTO PURCHASE_BOOK (REFERENCE_NO, SPCODE, SP_INVOICE, RECEIVING_DATE) VALUES ('TPB-2', 'TPO', 'TSI-1', '2024-01-05')")
        Dim f = MyProject.Forms.frmUpdateReceivingDate
        f.Show()
        ' An unknown supplier invoice is refused on Update. The whole message list is compared, so
        ' this must be the only message raised since the list was last emptied.
        f.txtInvoice.Text = "TSI-9"
        f.btnUpdate.PerformClick()
        Assert.Equal({"Supplier invoice not found."}, TestDb.Messages)
        ' Lower-case input still finds TSI-1, and Find loads its current receiving date into the
        ' picker.
        f.txtInvoice.Text = "tsi-1"
        f.btnFind.PerformClick()
        Assert.Equal(New Date(2024, 1, 5), f.dtDate.Value.Date)
        f.dtDate.Value = New Date(2024, 2, 10)
        f.btnUpdate.PerformClick()
        Assert.Equal("Delivery date updated.", TestDb.Messages.Last)
        ' Every entry with that supplier invoice must carry the new date, not only the first one
        ' found.
        For Each r As DataRow In New PurchaseBookDao().getPurchaseBookWithSPInvoice("TSI-1").Rows
            Assert.Equal(New Date(2024, 2, 10), CDate(r("RECEIVING_DATE")).Date)
        Next
        f.Hide()
    End Sub

    ''' <summary>
    ''' A purchase book entry from a posted receiving on 30-day terms with two typed discount lines
    ''' (5% and 100.00), posted with its supplier and date group: once; a batch already posted for
    ''' the group is refused; the posted entry opens from its list with its terms, amounts and lines.
    ''' </summary>
    <Fact>
    Public Sub PurchaseBookPostsOnce()
        ' TDS defaults to a 5% rate and TDA to a fixed 100. TRC-1 is a posted two-line receiving
        ' worth 6000 + 4000 on TP30 terms. TRC-2 is left unposted.
        For Each q As String In {"DELETE FROM RECEIVING WHERE INVOICE LIKE 'TRC-%'", "DELETE FROM PURCHASE_BOOK WHERE SPCODE = 'TPO'",
                         "DELETE FROM DISCOUNT WHERE CODE IN ('TDS', 'TDA')", "DELETE FROM TERMS WHERE CODE = 'TP30'",
                         "INSERT INTO DISCOUNT (CODE, DESCRIPTION, DEFAULT_RATE, DEFAULT_AMOUNT) VALUES ('TDS', 'VOLUME', 5, 0)",
                         "INSERT INTO DISCOUNT (CODE, DESCRIPTION, DEFAULT_RATE, DEFAULT_AMOUNT) VALUES ('TDA', 'DISPLAY', 0, 100)",
                         "INSERT INTO TERMS (CODE, DESCRIPTION, DAYS) VALUES ('TP30', 'TPO THIRTY DAYS', 30)",
                         "INSERT INTO RECEIVING (INVOICE, NUM, INVDATE, SPCODE, SPNAME, SONO, SODATE, PONO, PCODE, TOT_COST, POSTED, TERM) VALUES ('TRC-1', 1, '2024-03-01', 'TPO', 'TPO TRADING', 'TSI-2', '2024-02-28', 'PO-7', 'TPO001', 6000, '1', 'TP30')",
                         "INSERT INTO RECEIVING (INVOICE, NUM, INVDATE, SPCODE, SPNAME, SONO, SODATE, PONO, PCODE, TOT_COST, POSTED, TERM) VALUES ('TRC-1', 2, '2024-03-01', 'TPO', 'TPO TRADING', 'TSI-2', '2024-02-28', 'PO-7', 'TPO002', 4000, '1', 'TP30')",
                         "INSERT INTO RECEIVING (INVOICE, NUM, SPCODE, TOT_COST, POSTED) VALUES ('TRC-2', 1, 'TPO', 100, '0')"}
            dao.executeRawSql(q)
        Next
        Dim f = MyProject.Forms.frmPurchaseAdjustment
        f.setPostMode(False)
        f.Show()
        f.newUpdate()
        Key(f.txtRef, Keys.Enter)
        ' The reference is read after Enter on its field, and every query below uses it.
        Dim ref As String = f.txtRef.Text
        f.txtReceiving.Text = "TRC-2"
        ' TRC-2 has POSTED '0', so it is refused with the message below.
        Key(f.txtReceiving, Keys.Enter)
        Assert.Equal("Receiving number not found. Or record is not posted", TestDb.Messages.Last)
        f.txtReceiving.Text = "TRC-1"
        Key(f.txtReceiving, Keys.Enter)
        ' Loaded from TRC-1: supplier, supplier invoice, cost total 6000 + 4000 = 10,000.00, term
        ' TP30, and a due date 30 days after the receiving's invoice date.
        Assert.Equal({"TPO", "TSI-2", "10,000.00", "TP30", "2024-03-31"}, {f.txtSupplierCode.Text, f.txtSpInvoice.Text, f.txtTotal.Text, f.cboTerm.SelectedValue, f.dtDueDate.Value.ToString("yyyy-MM-dd")})
        ' The codes are typed in lower case. TDS's 5% of 10,000 gives 500.00, while TDA brings its
        ' fixed 100.
        Edit(f.data, 0, "CODE", "tds")
        Edit(f.data, 1, "CODE", "tda")
        Assert.Equal("500.00", f.data("AMOUNT", 0).Value.ToString)
        f.btnSave.PerformClick()
        Assert.Equal("Record save", TestDb.Messages.Last)
        ' Payable is 10,000 - 500 - 100 = 9,400. The PO number and terms come from the receiving.
        Assert.Equal({"9400.00", "PO-7", "TP30"}, {Value("SELECT PAYABLE FROM PURCHASE_BOOK WHERE REFERENCE_NO = '" & ref & "'").ToString,
                     Value("SELECT PONO FROM PURCHASE_BOOK WHERE REFERENCE_NO = '" & ref & "'").ToString, Value("SELECT TERMS FROM PURCHASE_BOOK WHERE REFERENCE_NO = '" & ref & "'").ToString})
        ' Kept as a lambda so the lines can be queried again. Amounts are formatted without
        ' decimals so they compare as text.
        Dim lines = Function() dao.queryRawSql("SELECT NUM, CODE, AMOUNT FROM PURCHASE_BOOK_DISCOUNT WHERE REFERENCE_NO = '" & ref & "' ORDER BY NUM").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1) & ":" & CDec(r(2)).ToString("0"))
        Assert.Equal({"1:TDS:500", "2:TDA:100"}, lines())

        ' btnPost opens the summary with a batch number for the entries waiting to post; only this
        ' one entry is listed.
        f.btnPost.PerformClick()
        Dim s = MyProject.Forms.frmPurchaseAdjustmentSummary
        Dim batch As String = s.txtBatch.Text
        Assert.Equal(1, s.Data.Rows.Count)
        ' Button5 stamps the entry with the batch and POSTED = 1. A second click finds nothing
        ' left to post.
        s.Button5.PerformClick()
        Assert.Equal("Purchase book entries posted!", TestDb.Messages.Last)
        Assert.Equal(batch, Value("SELECT POST_BATCH FROM PURCHASE_BOOK WHERE REFERENCE_NO = '" & ref & "' AND POSTED = 1"))
        s.Button5.PerformClick()
        Assert.Equal("No data to post", TestDb.Messages.Last)
        ' A later entry of the same group, offered under the batch already posted.
        dao.executeRawSql("INSERT INTO PURCHASE_BOOK (REFERENCE_NO, INVDATE, SPCODE, SP_INVOICE, AMOUNT, PAYABLE) SELECT 'TPB-9', INVDATE, 'TPO', 'TSI-8', 50, 50 FROM PURCHASE_BOOK WHERE REFERENCE_NO = '" & ref & "'")
        ' Button1 reloads and offers a fresh batch number. Putting the posted number back must be
        ' refused, which leaves TPB-9 at POSTED 0.
        s.Button1.PerformClick()
        Assert.NotEqual(batch, s.txtBatch.Text)
        s.txtBatch.Text = batch
        s.Button5.PerformClick()
        Assert.Equal("Purchase book entries are already posted", TestDb.Messages.Last)
        Assert.Equal(0, CInt(Value("SELECT POSTED FROM PURCHASE_BOOK WHERE REFERENCE_NO = 'TPB-9'")))

        ' The posted batch is listed and opens in the summary in post mode.
        Dim p = MyProject.Forms.frmPurchaseAdjustmentPosted
        p.Show()
        Application.DoEvents()
        ' The row index is taken from the bound table. This holds as long as the grid shows the
        ' table's rows in their own order.
        Dim rows = CType(p.Data.DataSource, DataTable).Rows
        Dim row = rows.IndexOf(rows.Cast(Of DataRow).First(Function(r) r("POST_BATCH").ToString = batch))
        ' OnCellDoubleClick is protected, so it is invoked by reflection. It raises
        ' CellDoubleClick, which reaches whatever handler the form attached.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(p.Data, {New DataGridViewCellEventArgs(0, row)})
        ' The summary shows only that batch: one entry, 10,000.00 total and 9,400.00 payable.
        ' Button5 is hidden because the batch is already posted.
        Assert.Equal({batch, "1", "10,000.00", "9,400.00"}, {s.txtBatch.Text, s.Data.Rows.Count.ToString, s.txtTotal.Text, s.txtPayable.Text})
        Assert.False(s.Button5.Visible)

        ' History\Posted Purchase Book Entry: a double-click opens the entry as saved.
        Dim list = MyProject.Forms.frmPurchaseAdjustmentList
        ' In post mode the list holds posted entries; the row is again found by reference in the
        ' bound table.
        list.setPostMode(True)
        list.Show()
        rows = CType(list.Data.DataSource, DataTable).Rows
        row = rows.IndexOf(rows.Cast(Of DataRow).First(Function(r) r("REFERENCE_NO").ToString = ref))
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list.Data, {New DataGridViewCellEventArgs(0, row)})
        ' The entry reopens in frmPurchaseAdjustment with its saved terms, due date and amounts,
        ' and a discount of 500 + 100 = 600.00.
        Assert.Equal({"TP30", "2024-03-31", "10,000.00", "600.00", "9,400.00"}, {f.cboTerm.SelectedValue, f.dtDueDate.Value.ToString("yyyy-MM-dd"), f.txtTotal.Text, f.txtDiscount.Text, f.txtPayable.Text})
        ' The two discount lines come in their saved order, followed by the grid's blank entry
        ' line with an empty code.
        Assert.Equal({"TDS", "TDA", ""}, f.data.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("CODE").Value.ToString))
        ' All four default instances are hidden for later tests.
        list.Hide() : p.Hide() : s.Hide() : f.Hide()
    End Sub

    ''' <summary>The posted purchase book summary lists a batch of two entries as one row.</summary>
    <Fact>
    Public Sub PostedPurchaseBookSummaryListsEachBatchOnce()
        ' Two entries share batch TPBB-21, each with 90 payable.
        dao.executeRawSql("DELETE FROM PURCHASE_BOOK WHERE POST_BATCH = 'TPBB-21'")
        For Each ref As String In {"TPB-21A", "TPB-21B"}
            dao.executeRawSql("INSERT INTO PURCHASE_BOOK (REFERENCE_NO, INVDATE, SPCODE, SPNAME, AMOUNT, PAYABLE, POSTED, POST_BATCH) VALUES ('" & ref & "', '2024-06-03', 'TPO', 'TPO TRADING', 100, 90, 1, 'TPBB-21')")
        Next
        Dim p = MyProject.Forms.frmPurchaseAdjustmentPosted
        p.Show()
        Dim rows = CType(p.Data.DataSource, DataTable).Select("POST_BATCH = 'TPBB-21'")
        ' One row for the batch, with 2 entries and 90 + 90 = 180 payable.
        Assert.Equal({1D, 2D, 180D}, {rows.Length, CDec(rows(0)("ENTRIES")), CDec(rows(0)("PAYABLE"))})
        p.Hide()
    End Sub

    ''' <summary>
    ''' April's offtake of TPO's two active products (cases invoiced, plus a transfer) less their stock
    ''' on hand gives the suggested order; a May invoice lies outside the range.
    ''' </summary>
    <Fact>
    Public Sub ReplenishmentSuggestsFromTwoProductsOfftake()
        ' April's offtake: TSR-1 has 10 cases of TPO001 and 3 cases 12 pieces of TPO002, and TST-1
        ' moves 2 cases of TPO002. TSR-2 is dated in May. The only stock is 72 good pieces of
        ' TPO001.
        For Each q As String In {"DELETE FROM SI_ITEM WHERE INVOICE LIKE 'TSR-%'", "DELETE FROM SI_HEAD WHERE INVOICE LIKE 'TSR-%'",
                         "DELETE FROM STOCK_TRANSFER_ITEM WHERE REFERENCE = 'TST-1'", "DELETE FROM STOCK_TRANSFER WHERE REFERENCE = 'TST-1'",
                         "DELETE FROM STOCKLEDGER WHERE PCODE LIKE 'TPO%'",
                         "INSERT INTO SI_HEAD (INVOICE, INVDATE) VALUES ('TSR-1', '2024-04-10')", "INSERT INTO SI_HEAD (INVOICE, INVDATE) VALUES ('TSR-2', '2024-05-02')",
                         "INSERT INTO SI_ITEM (INVOICE, NUM, [CASE], PCS, PCODE) VALUES ('TSR-1', 1, 10, 0, 'TPO001')",
                         "INSERT INTO SI_ITEM (INVOICE, NUM, [CASE], PCS, PCODE) VALUES ('TSR-1', 2, 3, 12, 'TPO002')",
                         "INSERT INTO SI_ITEM (INVOICE, NUM, [CASE], PCS, PCODE) VALUES ('TSR-2', 1, 50, 0, 'TPO001')",
                         "INSERT INTO STOCK_TRANSFER (REFERENCE, TRANSFER_DATE) VALUES ('TST-1', '2024-04-15')",
                         "INSERT INTO STOCK_TRANSFER_ITEM (REFERENCE, NUM, PCODE, [CASE], PCS) VALUES ('TST-1', 1, 'TPO002', 2, 0)",
                         "INSERT INTO STOCKLEDGER (PCODE, STOCK_TYPE, QTY) VALUES ('TPO001', 'GOOD', 72)"}
            dao.executeRawSql(q)
        Next
        Dim f = MyProject.Forms.frmReplenishment
        f.setUpdateMode(False)
        f.Show()
        f.cboSupplier.SelectedValue = "TPO"
        f.cboBase.SelectedIndex = 1
        f.dtFrom.Value = New Date(2024, 4, 1) : f.dtTo.Value = New Date(2024, 4, 30)
        f.btnGenerate.PerformClick()
        Dim rows = CType(f.Data.DataSource, DataTable).Rows
        ' TPO001: offtake 10 cases, stock 72 / 24 per case = 3.00, suggested 7. TPO002: offtake 3
        ' + 12/12 + 2 = 6 cases, no stock, suggested 6. TSR-2's 50 cases are left out by the date
        ' range.
        Assert.Equal({"TPO001:10:3.00:7", "TPO002:6:0.00:6"}, rows.Cast(Of DataRow).Select(Function(r) String.Join(":", r("CODE"), r("BUFFER"), r("INVENTORY"), r("SUGGESTED PO"))))
        ' Saving without a name is refused first.
        f.btnSave.PerformClick()
        Assert.Equal("Name is required", TestDb.Messages.Last)
        f.txtName.Text = "april"
        f.btnSave.PerformClick()
        Assert.Contains("Replenishment saved", TestDb.Messages)
        ' 7 + 6 = 13 suggested cases are stored on the newest replenishment found as APRIL, taken
        ' by its highest ID.
        Assert.Equal("13", Value("SELECT SUM(I.SUGGESTED_PO) FROM REPLENISHMENT_ITEM I JOIN REPLENISHMENT R ON R.ID = I.REPLENISHMENT_ID WHERE R.ID = (SELECT MAX(ID) FROM REPLENISHMENT WHERE NAME = 'APRIL')").ToString)

        ' Create PO fills a new purchase order with the suggested cases, priced, and a blank line.
        TestDb.Messages.Clear()
        f.btnCreatePO.PerformClick()
        Dim po = MyProject.Forms.frmPurchase
        Assert.Empty(TestDb.Messages)
        ' The suggested cases come with no pieces, unit CS, and totals at SCHEME1: 7 x 100 = 700
        ' and 6 x 240 = 1440. They are followed by a blank line whose cells join as empty.
        Assert.Equal({"TPO001:7:0:CS:700", "TPO002:6:0:CS:1440", "::::"}, po.Data.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(":", r.Cells("PCODE").Value, r.Cells("CASE").Value, r.Cells("PCS").Value, r.Cells("UNIT").Value, r.Cells("TOTAL").Value)))
        f.Hide() : po.Hide()
    End Sub

    ''' <summary>The purchase summary and detail reports for a date range, previewed and printed.</summary>
    <Fact>
    Public Sub PurchaseSummaryAndDetailReportsForADateRange()
        ' One routine serves both screens: the same April range, generate, check the template,
        ' then print once.
        Dim run = Sub(f As Form, d1 As DateTimePicker, d2 As DateTimePicker, gen As Button, cr As CrystalDecisions.Windows.Forms.CrystalReportViewer, print As Button, template As String)
                      f.Show()
                      d1.Value = New Date(2024, 4, 1) : d2.Value = New Date(2024, 4, 30)
                      gen.PerformClick()
                      Dim doc As ReportDocument = cr.ReportSource
                      Assert.EndsWith(template, doc.FileName)
                      print.PerformClick()
                      ' A PrintCount of 1 shows that one print job reached the document.
                      Assert.Equal({"Data has been send to printer", "1"}, {TestDb.Messages.Last, doc.PrintCount.ToString})
                      f.Hide()
                  End Sub
        With MyProject.Forms.frmPurchaseSummary
            run(MyProject.Forms.frmPurchaseSummary, .Date1, .Date2, .Button2, .CR, .btnPrint, "PURCHASE_SUMMARY.rpt")
        End With
        With MyProject.Forms.frmPurchaseDetail
            run(MyProject.Forms.frmPurchaseDetail, .Date1, .Date2, .Button2, .CR, .btnPrint, "PURCHASE_DETAIL.rpt")
        End With
    End Sub
End Class
