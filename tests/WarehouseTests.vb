''' <summary>
''' Warehouse jobs through the program's forms and DAOs against the stand-in: receiving and its
''' posting, stock transfer, the inventory schedule and count, inventory adjustment, stock check.
''' Stock is read from PRODUCT (BALANCE good, BOBALANCE bad) and the ledger per location.
''' </summary>
Public Class WarehouseTests
    ''' <summary>The screens are MDI children; they stay open between tests.</summary>
    Public Sub New()
        ' Prepares the database through TestDb before any screen opens, and shows the main form
        ' only when it is hidden, so building a second test instance does not reopen it.
        TestDb.Init()
        If Not MyProject.Forms.frmMain.Visible Then MyProject.Forms.frmMain.Show()
    End Sub

    ''' <summary>
    ''' Shorthand for the project's default form instances, so each test drives the same open
    ''' screens.
    ''' </summary>
    Private ReadOnly Property F As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Runs each raw SQL statement in the order given, each through a new BaseDao, so a DELETE
    ''' listed before an INSERT clears the old row first.
    ''' </summary>
    Private Shared Sub Exec(ByVal ParamArray sqls() As String)
        For Each s As String In sqls
            Call New BaseDao().executeRawSql(s)
        Next
    End Sub

    ''' <summary>
    ''' Reads one column of a grid as trimmed strings and skips the blank new-row placeholder, so
    ''' the lists compare exactly with expected arrays such as {"P12A", "P12B"}.
    ''' </summary>
    Private Shared Function Column(ByVal grid As DataGridView, ByVal name As String) As List(Of String)
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(name).Value.ToString.Trim).ToList()
    End Function

    ''' <summary>Good and bad stock of a product: PRODUCT's balances, which the ledger must match.</summary>
    Private Shared Function Stock(ByVal pcode As String) As Double()
        ' One query returns the PRODUCT balances next to the GOOD and BAD ledger sums, so each
        ' call also checks that the ledger agrees with PRODUCT.
        Dim p = New BaseDao().queryRawSql("SELECT BALANCE, BOBALANCE, (SELECT SUM(QTY) FROM STOCKLEDGER WHERE PCODE = '" & pcode &
            "' AND STOCK_TYPE = 'GOOD'), (SELECT SUM(QTY) FROM STOCKLEDGER WHERE PCODE = '" & pcode & "' AND STOCK_TYPE = 'BAD') FROM PRODUCT WHERE PCODE = '" & pcode & "'").Rows(0)
        ' A product with no ledger rows gets a NULL sum, which Val reads as 0, so a fresh product
        ' with zero balances still passes.
        Assert.Equal(Val(p(0).ToString), Val(p(2).ToString))
        Assert.Equal(Val(p(1).ToString), Val(p(3).ToString))
        Return {Val(p(0).ToString), Val(p(1).ToString)}
    End Function

    ''' <summary>
    ''' Sums the ledger for one product, location and stock type; Val turns an empty result into 0.
    ''' </summary>
    Private Shared Function AtLocation(ByVal pcode As String, ByVal location As String, ByVal type As String) As Double
        Return Val(Value("SELECT SUM(QTY) FROM STOCKLEDGER WHERE PCODE = '" & pcode & "' AND LOCATION = '" & location & "' AND STOCK_TYPE = '" & type & "'").ToString)
    End Function

    ''' <summary>Products of 12 pieces a case (120 a case, 10 a piece), no stock; two locations. Stock counts cases.</summary>
    Private Shared Sub Products(ByVal ParamArray codes() As String)
        ' Each code is wiped from PRODUCT, the ledger and adjustments before it is inserted again,
        ' so reruns start from zero stock. A case costs 120 and a piece 10, so 1 case and 3 pieces
        ' cost 150.
        For Each c In codes
            Exec("DELETE FROM PRODUCT WHERE PCODE = '" & c & "'", "DELETE FROM STOCKLEDGER WHERE PCODE = '" & c & "'", "DELETE FROM INVENTORY_ADJUSTMENT WHERE PCODE = '" & c & "'",
                 "INSERT INTO PRODUCT (PCODE, PNAME, SPCODE, SPNAME, QTYLOOSE, COST_FL, COST_LS, BALANCE, BOBALANCE) VALUES ('" & c & "', 'ITEM " & c & "', 'SP12', 'SUPPLIER 12', 12, 120, 10, 0, 0)")
        Next
        ' Both locations are deleted and re-added on every call, so calling this more than once
        ' per test is harmless.
        Exec("DELETE FROM LOCATION WHERE CODE IN ('WH12A', 'WH12B')", "INSERT INTO LOCATION (CODE, DESCRIPTION) VALUES ('WH12A', 'MAIN'), ('WH12B', 'ANNEX')")
    End Sub

    ''' <summary>Fills the first blank line of an entry grid, as typing into it does.</summary>
    Private Shared Sub AddLine(ByVal grid As DataGridView, ByVal ParamArray cells() As Object)
        ' Takes name/value pairs and writes them into the first DataTable row whose PCODE is
        ' blank; First throws when no such row exists.
        Dim r = CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow).First(Function(x) x("PCODE").ToString = "")
        For i = 0 To cells.Length - 1 Step 2
            r(cells(i)) = cells(i + 1)
        Next
    End Sub

    ''' <summary>Schedule open now (or closed), saved through its screen.</summary>
    Private Sub Schedule(ByVal open As Boolean)
        ' An open schedule runs from yesterday to tomorrow and so covers now; a closed one runs
        ' from three days ago to two days ago, so it ended before now.
        With F.frmInventorySchedule
            .Visible = True
            .dtFrom.Value = Now.AddDays(If(open, -1, -3))
            .dtTo.Value = Now.AddDays(If(open, 1, -2))
            .Button1.PerformClick()
        End With
    End Sub

    <Fact>
    Public Sub APostedReceivingRaisesTheStockAtItsLocation()
        Products("P12A", "P12B")
        Exec("UPDATE PRODUCT SET BARCODE = 'C12A' WHERE PCODE = 'P12A'", "DELETE FROM RECEIVING WHERE INVOICE IN ('RC12001', 'RC12002')",
             "DELETE FROM SUPPLIER WHERE SPCODE = 'SP12'", "INSERT INTO SUPPLIER (SPCODE, SPNAME, ADDRESS, TERMS) VALUES ('SP12', 'SUPPLIER 12', 'CITY', 'COD')")
        With F.frmReceiving
            .Visible = True
            .txtNo.Enabled = True
            .txtNo.Text = "rc12001"
            ' Enter on the invoice box starts the receiving; the lowercase number is later
            ' expected as RC12001.
            Key(.txtNo, Keys.Enter)
            .cboLocation.Text = "WH12A"
            ' A lowercase product code still resolves, as the PNAME check below shows.
            TypeIn(.data, 0, "PCODE", "p12a")
            TypeIn(.data, 0, "CASE", "1")
            TypeIn(.data, 0, "PCS", "3")
            TypeIn(.data, 1, "PCODE", "P12B")
            TypeIn(.data, 1, "PCS", "6")
            Assert.Equal("ITEM P12A", .data("PNAME", 0).Value)
            ' 1 case and 3 pieces of P12A cost 120 + 30 = 150, and 6 pieces of P12B cost 60, for
            ' 210.00.
            Assert.Equal("210.00", .txtTotal.Text)
            .btnScan.PerformClick()
            .txtBarcodeInput.Text = "C12A"
            ' Scanning P12A's barcode adds one case to its existing line: 2 cases and 3 pieces
            ' make 270, plus 60 gives 330.00.
            Key(.txtBarcodeInput, Keys.Enter)
            Assert.Equal(2.0, CDbl(.data("CASE", 0).Value))
            Assert.Equal("330.00", .txtTotal.Text)
            ' Saving before a supplier is given is refused with a message.
            .Button2.PerformClick()
            Assert.Contains("Supplier code not found", TestDb.Messages)
            .txtSupplierCode.Text = "sp12"
            Key(.txtSupplierCode, Keys.Enter)
            Assert.Equal("SUPPLIER 12", .txtSupplierName.Text)
            .txtPONo.Text = "PO12"
            .txtSONo.Text = "SO12"
            .Button2.PerformClick()
            Assert.Contains("Receiving saved", TestDb.Messages)
            ' A saved receiving locks its number box, so the number cannot be changed afterwards.
            Assert.False(.txtNo.Enabled)
            .Button4.PerformClick()
            Assert.Contains("RC12001", Column(F.frmReceivingView.dataHead, "INVOICE"))
            ' Opens the posting screen on the saved receiving, checked field by field below.
            .Button3.PerformClick()
        End With
        With F.frmReceivingPost
            Assert.Equal("RC12001", .txtNO.Text)
            Assert.Equal({"P12A", "P12B"}, Column(.data, "PCODE"))
            Assert.Equal("SP12 SUPPLIER 12", .txtSupplier.Text)
            Assert.Equal("WH12A", .txtLocation.Text)
            Assert.Equal("330.00", .txtTotal.Text)

            ' With the confirmation declined, posting must leave the stock untouched.
            TestDb.Confirm = False
            .Button1.PerformClick()
            Assert.Equal({0.0, 0.0}, Stock("P12A"))
            TestDb.Confirm = True
            .Button1.PerformClick()
            Assert.Contains("Receiving posted", TestDb.Messages)
            ' Stock counts cases: 2 cases and 3 of 12 pieces make 2.25, and 6 pieces of P12B make
            ' 0.5.
            Assert.Equal({2.25, 0.0}, Stock("P12A"))
            Assert.Equal({0.5, 0.0}, Stock("P12B"))
            Assert.Equal(2.25, AtLocation("P12A", "WH12A", "GOOD"))

            ' Posting the same receiving a second time is refused, and the stock stays at 2.25.
            .txtNO.Text = "RC12001"
            .Button1.PerformClick()
            Assert.Contains("Receiving # RC12001 is already posted", TestDb.Messages)
            .txtNO.Text = "RC12002"
            .LoadReceiving()
            Assert.Contains("Receiving # RC12002 not found", TestDb.Messages)
            Assert.Equal({2.25, 0.0}, Stock("P12A"))
        End With

        ' Asks the purchase book for an invoice range that starts and ends at RC12001, so only
        ' that one row comes back.
        Dim book = New ReceivingDao().getReceivingPurchaseBook("RC12001", "RC12001")
        Assert.Equal({"PO12", "SP12", "SO12", "COD"}, {"PONO", "SPCODE", "SONO", "TERM"}.Select(Function(c) book.Rows(0)(c).ToString).ToArray())
        Assert.Equal(330.0, CDbl(book.Rows(0)("TOTAL_AMOUNT")))
        With F.frmReceivingPostView
            .Visible = True
            .refreshList()
            Assert.Contains("RC12001", Column(.dataHead, "INVOICE"))
            ' Selects the RC12001 row before Button2, because the button opens the posted
            ' receiving that is currently selected.
            .dataHead.CurrentCell = .dataHead.Rows(Column(.dataHead, "INVOICE").IndexOf("RC12001")).Cells("INVOICE")
            .Button2.PerformClick()
        End With
        Assert.Equal("RC12001", F.frmReceivingPosted.txtNo.Text)
        ' The posted view keeps the pieces as they were entered, not the converted cases.
        Assert.Equal({"3", "6"}, Column(F.frmReceivingPosted.data, "PCS"))
        Assert.Equal("330.00", F.frmReceivingPosted.txtTotal.Text)
    End Sub

    <Fact>
    Public Sub AStockTransferMovesStockBetweenLocations()
        Products("P12C", "P12D")
        ' Seeds 30 cases of P12C and 8 of P12D at WH12A, and sets PRODUCT to match, so Stock's
        ' ledger check passes.
        Exec("DELETE FROM STOCK_TRANSFER WHERE REFERENCE IN ('ST12001', 'ST12002')", "DELETE FROM STOCK_TRANSFER_ITEM WHERE REFERENCE = 'ST12001'",
             "INSERT INTO STOCKLEDGER (PCODE, MODULE, STOCK_TYPE, LOCATION, QTY) VALUES ('P12C', 'RECEIVING', 'GOOD', 'WH12A', 30), ('P12D', 'RECEIVING', 'GOOD', 'WH12A', 8)",
             "UPDATE PRODUCT SET BALANCE = 30 WHERE PCODE = 'P12C'", "UPDATE PRODUCT SET BALANCE = 8 WHERE PCODE = 'P12D'")
        With F.frmStockTransfer
            .Visible = True
            .LoadLocation()
            .LoadDefault()
            Assert.StartsWith("ST", .txtNo.Text)
            .txtNo.Text = "ST12001"
            .cboFrom.Text = "WH12A"
            .cboTo.Text = "WH12A"
            ' P12D asks for 8 cases and 3 pieces, 8.25 cases, more than the 8 in stock, so the
            ' save is refused.
            AddLine(.data, "PCODE", "P12C", "CASE", 1, "PCS", 6)
            AddLine(.data, "PCODE", "P12D", "CASE", 8, "PCS", 3)
            .Button2.PerformClick()
            Assert.Contains("Unable to transfer to the same location", TestDb.Messages)
            .cboTo.Text = "WH12B"
            .Button2.PerformClick()
            Assert.Contains("Unable to save, only 8 GOOD of P12D in stock at WH12A", TestDb.Messages)
            ' Clears P12D's cases, leaving 3 pieces, 0.25 case, so the save goes through.
            CType(.data.DataSource, DataTable).Rows(1)("CASE") = 0
            .Button2.PerformClick()
            Assert.Contains("Stock transfer saved", TestDb.Messages)
            ' Saving converts each line to cases: 1 case and 6 pieces give 1.5.
            Assert.Equal({"1.5", "0.25"}, Column(.data, "QTY").Take(2))
            .Button3.PerformClick()
            Assert.Contains("Stock transfer posted", TestDb.Messages)
        End With
        ' WH12A drops from 30 to 28.5 and WH12B gains 1.5, while Stock shows P12C's total still at
        ' 30.
        Assert.Equal(28.5, AtLocation("P12C", "WH12A", "GOOD"))
        Assert.Equal(1.5, AtLocation("P12C", "WH12B", "GOOD"))
        Assert.Equal(0.25, AtLocation("P12D", "WH12B", "GOOD"))
        Assert.Equal({30.0, 0.0}, Stock("P12C"))

        With F.frmStockTransferPosted
            .Visible = True
            .txtNo.Text = "ST12001"
            .LoadItem()
            Assert.Equal("WH12B", .txtTo.Text)
            Assert.Equal({"P12C", "P12D"}, Column(.data, "PCODE"))
            ' A number with no posted transfer shows a message and leaves the item grid empty.
            .txtNo.Text = "ST12002"
            .LoadItem()
            Assert.Contains("No posted stock transfer # ST12002", TestDb.Messages)
            Assert.Empty(Column(.data, "PCODE"))
        End With
    End Sub

    <Fact>
    Public Sub AnAdjustmentChangesGoodAndBadStockOnlyWithTheRole()
        Products("P12E")
        ' Seeds 20 good cases through the adjustment DAO, which must also write the ledger,
        ' because Stock checks both.
        Call New InventoryDao().addAdjustment("P12E", "ITEM P12E", "SP12", 20, 0)
        With F.frmInventoryAdjustment
            .Show()
            .txtPcode.Text = "p12e"
            Key(.txtPcode, Keys.Enter)
            Assert.Equal("ITEM P12E", .txtDescription.Text)
            Assert.Equal("20.00", .txtGood.Text)
            .txtAdjGood.Text = "-3"
            .txtAdjBad.Text = "4"
            ' The new good balance is worked out from the current one: 20 - 3 = 17.
            Assert.Equal("17.00", .txtNewGood.Text)
            .Button2.PerformClick()
            Assert.Contains("Justification is required", TestDb.Messages)
            .txtJustification.Text = "broken in the count"
            ' With a clerk signed in, the save is refused and both balances stay 20 and 0.
            TestDb.SignIn("CLERK", "CLERK")
            .Button2.PerformClick()
            Assert.Contains("Sorry, you don't have permission to adjust inventory.", TestDb.Messages)
            Assert.Equal({20.0, 0.0}, Stock("P12E"))
            TestDb.SignIn("ADMIN", "ADMINISTRATOR")
            .Button2.PerformClick()
            Assert.Contains("Record save", TestDb.Messages)
            ' A successful save clears the screen.
            Assert.Equal("", .txtDescription.Text)
        End With
        Assert.Equal({17.0, 4.0}, Stock("P12E"))
        ' The good reduction goes into the ledger under the LOST ADJUST module as -3.
        Assert.Equal(-3.0, CDbl(Value("SELECT SUM(QTY) FROM STOCKLEDGER WHERE PCODE = 'P12E' AND MODULE = 'LOST ADJUST'")))
        Assert.Equal(4.0, CDbl(Value("SELECT BAD FROM INVENTORY_ADJUSTMENT WHERE PCODE = 'P12E' AND GOOD = -3")))
    End Sub

    <Fact>
    Public Sub ACountIsRefusedOutsideTheScheduleAndPostedInsideItSetsTheStock()
        Products("P12F")
        ' Seeds 20 cases at WH12A and 5 at WH12B, so the effect of the count on one location can
        ' be seen.
        Exec("DELETE FROM INVENTORY_COUNT WHERE REFERENCE = 'IC12001'",
             "INSERT INTO STOCKLEDGER (PCODE, MODULE, STOCK_TYPE, LOCATION, QTY) VALUES ('P12F', 'RECEIVING', 'GOOD', 'WH12A', 20), ('P12F', 'RECEIVING', 'GOOD', 'WH12B', 5)",
             "UPDATE PRODUCT SET BALANCE = 25 WHERE PCODE = 'P12F'")
        Schedule(False)
        ' The form's Schedule property reports whether a saved schedule covers the current time.
        Assert.False(F.frmInventory.Schedule)
        With F.frmInventory
            .Visible = True
            .txtNo.Text = "IC12001"
            .cboLocation.Text = "WH12A"
            AddLine(.data, "PCODE", "P12F", "GOOD", 17, "BAD", 2)
            .Button2.PerformClick()
            Assert.Contains("No Inventory schedule is set for this time", TestDb.Messages)
            ' A count refused outside the schedule is not saved at all.
            Assert.False(recordexist("IC12001", "INVENTORY_COUNT", "REFERENCE"))

            Schedule(True)
            Assert.True(.Schedule)
            .Button2.PerformClick()
            Assert.Contains("Inventory count saved", TestDb.Messages)
            .Button3.PerformClick()
            Assert.Contains("Inventory count posted", TestDb.Messages)
        End With
        ' Posting sets WH12A to the counted 17 rather than adding to it, and WH12B keeps its 5,
        ' giving a total of 22 good and 2 bad.
        Assert.Equal(17.0, AtLocation("P12F", "WH12A", "GOOD"))
        Assert.Equal(5.0, AtLocation("P12F", "WH12B", "GOOD"))
        Assert.Equal({22.0, 2.0}, Stock("P12F"))
        With F.frmPostedInventory
            .Visible = True
            .txtNo.Text = "IC12001"
            .LoadItem()
            Assert.Equal("WH12A", .txtLocation.Text)
            Assert.Equal({"17"}, Column(.data, "GOOD"))
        End With
    End Sub

    <Fact>
    Public Sub AStockCheckIsListedAndDeleted()
        ' Seeds two lines for SC12001 and one for SC12002, so the list, search and detail results
        ' can be told apart.
        Exec("DELETE FROM STOCK_CHECK WHERE REFERENCE IN ('SC12001', 'SC12002')",
             "INSERT INTO STOCK_CHECK (REFERENCE, NUM, CHECK_DATE, PCODE, PNAME, LOCATION, SYSTEM_GOOD, PHYSICAL_GOOD) VALUES " &
             "('SC12001', 1, '2031-05-01', 'P12A', 'ITEM P12A', 'WH12A', 10, 9), ('SC12001', 2, '2031-05-01', 'P12B', 'ITEM P12B', 'WH12A', 4, 4), " &
             "('SC12002', 1, '2031-05-02', 'P12C', 'ITEM P12C', 'WH12B', 1, 1)")
        Dim dao As New BaseDao
        Dim listed = dao.querySP("SCH001_LIST").Select("REFERENCE = 'SC12001'")
        ' The list gives one row per reference, and ITEMS counts its lines.
        Assert.Equal(2, CInt(listed(0)("ITEMS")))
        ' The search matches a lowercase product code and returns only the reference that holds
        ' it.
        Assert.Equal({"SC12002"}, dao.querySP("SCH001_SEARCH", New Dictionary(Of String, Object) From {{"@param", "p12c"}}).Rows.Cast(Of DataRow).Select(Function(r) r("REFERENCE").ToString).ToArray())
        Assert.Equal({"P12A", "P12B"}, dao.querySP("SCH001_DETAIL", New Dictionary(Of String, Object) From {{"@param", "SC12001"}}).Rows.Cast(Of DataRow).Select(Function(r) r("PCODE").ToString).ToArray())

        Dim action As New StockCheckAction
        Assert.False(action.showNewButton())
        TestDb.Confirm = False
        ' A declined confirmation leaves the entry and returns False.
        Assert.False(action.actionDelete("SC12001"))
        TestDb.Confirm = True
        Assert.True(action.actionDelete("SC12001"))
        Assert.Contains("Stock check entry deleted.", TestDb.Messages)
        Assert.False(recordexist("SC12001", "STOCK_CHECK", "REFERENCE"))
        ' Deleting the same reference again fails, with a not-found message.
        Assert.False(action.actionDelete("SC12001"))
        Assert.Contains("Unable to find record for stock check # SC12001", TestDb.Messages)
    End Sub

    <Fact>
    Public Sub TheInventoryReportPerCompanyShowsTheTemplateOfTheStockType()
        Exec("DELETE FROM SUPPLIER WHERE SPCODE = 'SP12'", "INSERT INTO SUPPLIER (SPCODE, SPNAME) VALUES ('SP12', 'SUPPLIER 12')")
        With F.frmInventoryreportSP
            .Visible = True
            ' An unknown supplier code is refused before any report is built.
            .cboSup.Text = "SP99"
            .Button3.PerformClick()
            Assert.Contains("Supplier code not found", TestDb.Messages)
            .cboSup.Text = "sp12"
            .cboType.Text = "BAD"
            .Button3.PerformClick()
            ' The BAD stock type chooses the bad-stock per-supplier report template, and the
            ' lowercase supplier code comes through upper-cased.
            Assert.Contains("INVENTORY_BAD_PERSP.rpt", .CR.ReportText)
            Assert.Contains("SP12", .CR.ReportText)
        End With
    End Sub
End Class
