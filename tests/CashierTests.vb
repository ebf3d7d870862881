''' <summary>
''' Invoice inquiry (posted invoice, tracker, browse, cancel), customer blocking and the deposit
''' slip, through the program's forms and DAOs against the stand-in.
''' </summary>
Public Class CashierTests
    ''' <summary>
    ''' The screens are MDI children, whose buttons answer only while frmMain shows. They stay open
    ''' between tests: under Mono the first message box after an MDI child closes comes back at once.
    ''' </summary>
    Public Sub New()
        ' xUnit builds a new instance of the class for each Fact, so Init runs before every test.
        ' Show is skipped when frmMain is already up, so each test reuses the one main window.
        TestDb.Init()
        If Not MyProject.Forms.frmMain.Visible Then MyProject.Forms.frmMain.Show()
    End Sub

    ''' <summary>
    ''' Shorthand for the project's default form instances: F.frmInv and MyProject.Forms.frmInv are
    ''' the same object, so whatever one test leaves on a form, the next test sees.
    ''' </summary>
    Private ReadOnly Property F As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Runs each statement in turn, each through its own BaseDao, so later statements can rely on
    ''' earlier deletes. Values are joined straight into the SQL, so callers pass fixed codes that
    ''' contain no quotes.
    ''' </summary>
    Friend Shared Sub Exec(ByVal ParamArray sqls() As String)
        For Each s As String In sqls
            Call New BaseDao().executeRawSql(s)
        Next
    End Sub

    ''' <summary>
    ''' Returns the trimmed text of one column in grid row order and skips the placeholder row a
    ''' DataGridView adds for new entries. Because the order is kept, tests can compare the result
    ''' with arrays and use IndexOf to find a row's index in the grid.
    ''' </summary>
    Friend Shared Function Column(ByVal grid As DataGridView, ByVal name As String) As List(Of String)
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(name).Value.ToString.Trim).ToList()
    End Function

    ''' <summary>A customer and an invoice of two items (100 less 10, and 50), posted or not.</summary>
    Private Sub Invoice(ByVal no As String, ByVal cust As String, ByVal posted As String, ByVal invDate As String)
        ' Deleting before inserting lets a test rerun with the same number, because the header and
        ' both items are replaced. The header totals follow from the items: TOTSALES 150 = 100 +
        ' 50, DISCSALE 10 is the first item's AMT_DISC, and NETSALE 140 = 150 - 10.
        Exec("DELETE FROM CUSTOMER WHERE CUSTCODE = '" & cust & "'",
             "INSERT INTO CUSTOMER (CUSTCODE, CUSTNAME) VALUES ('" & cust & "', 'STORE " & cust & "')",
             "DELETE FROM SI_HEAD WHERE INVOICE = '" & no & "'",
             "DELETE FROM SI_ITEM WHERE INVOICE = '" & no & "'",
             "INSERT INTO SI_HEAD (INVOICE, CUSTCODE, SMCODE, TERM, INVDATE, TOTSALES, DISCSALE, NETSALE, POSTED) VALUES ('" &
                no & "', '" & cust & "', 'AG1', 'COD', '" & invDate & "', 150, 10, 140, '" & posted & "')",
             "INSERT INTO SI_ITEM (INVOICE, NUM, PCODE, PNAME, PCS, TOT_PRICE, AMT_DISC) VALUES ('" & no & "', 1, 'P1', 'SOAP', 10, 100, 10)",
             "INSERT INTO SI_ITEM (INVOICE, NUM, PCODE, PNAME, PCS, TOT_PRICE, AMT_DISC) VALUES ('" & no & "', 2, 'P2', 'RICE', 5, 50, 0)")
    End Sub

    <Fact>
    Public Sub PostedInvoiceListOpensTheInvoiceReadOnly()
        ' The same customer gets one invoice with POSTED '1' and one with POSTED '0', so the
        ' list's contents show that it filters on that flag.
        Invoice("SI6001", "C6A", "1", "2031-01-05")
        Invoice("SI6002", "C6A", "0", "2031-01-05")
        F.frmPostedInv.Visible = True
        F.frmPostedInv.LoadInv()
        Dim list = F.frmPostedInv.Data
        Assert.Contains("SI6001", Column(list, "INVOICE"))
        Assert.DoesNotContain("SI6002", Column(list, "INVOICE"))

        ' The row index comes from Column(...).IndexOf, which works because Column keeps grid
        ' order. The current cell is in CUSTCODE rather than INVOICE, and SI6001 still opens.
        list.CurrentCell = list.Rows(Column(list, "INVOICE").IndexOf("SI6001")).Cells("CUSTCODE")
        F.frmPostedInv.LoadInvoiceThrend()
        Assert.True(F.frmInv.Visible)
        Assert.True(F.frmInv.txtNo.ReadOnly)
        Assert.Equal("SI6001", F.frmInv.txtNo.Text)
        ' The customer box joins the code and the name with a space: "C6A" & " " & "STORE C6A".
        Assert.Equal("C6A STORE C6A", F.frmInv.txtCustomer.Text)
        Assert.Equal("POSTED", F.frmInv.txtStatus.Text)
        ' The net amount is shown with two decimals, so 140 becomes "140.00".
        Assert.Equal("140.00", F.frmInv.txtNet.Text)
        ' The items appear in NUM order: 1 SOAP, then 2 RICE.
        Assert.Equal({"SOAP", "RICE"}, Column(F.frmInv.data, "PNAME"))
    End Sub

    <Fact>
    Public Sub FixInvoiceSaleRecomputesTheTotalsFromTheItems()
        Invoice("SI6003", "C6A", "1", "2031-01-06")
        ' The stored totals are set to wrong values (0, 0 and 999), so the expected 150 and 140
        ' can only come from recomputing them from SI_ITEM.
        Exec("UPDATE SI_HEAD SET TOTSALES = 0, DISCSALE = 0, NETSALE = 999 WHERE INVOICE = 'SI6003'")
        F.frmPostedInv.Visible = True
        F.frmPostedInv.LoadInv()
        F.frmPostedInv.Button2.PerformClick()
        Assert.Contains("Sales fix!", TestDb.Messages)
        ' Net 140 = gross 150 less discount 10. Gross 150 = TOT_PRICE 100 + 50.
        Assert.Equal(140.0, CDbl(Value("SELECT NETSALE FROM SI_HEAD WHERE INVOICE = 'SI6003'")))
        Assert.Equal(150.0, CDbl(Value("SELECT TOTSALES FROM SI_HEAD WHERE INVOICE = 'SI6003'")))
    End Sub

    <Fact>
    Public Sub InvoiceTrackerListsEachStepOfTheInvoice()
        Invoice("SI6004", "C6A", "1", "2031-01-07")
        ' Earlier loading and remittance rows for SI6004 are cleared so a rerun lists each stage
        ' once. The loading slip is posted ('1') and the remittance is not (POSTINGL '0').
        Exec("DELETE FROM LS_HEAD WHERE INVOICE = 'SI6004'", "DELETE FROM RR WHERE INVOICE = 'SI6004'",
             "INSERT INTO LS_HEAD (LSNO, INVOICE, LOADDATE, NETSALE, DRIVERCODE, POSTED) VALUES ('LS6004', 'SI6004', '2031-01-08', 140, 'DRV1', '1')",
             "INSERT INTO RR (RRNO, RRDATE, INVOICE, CHECKNO, AMOUNT, POSTINGL) VALUES ('RR6004', '2031-01-20', 'SI6004', '', 140, '0')")
        With F.frmInvoiceTracker
            .Visible = True
            .txtNo.Text = "SI6004"
            .Track()
            ' There is one row per stage, in the order invoice, loading, remittance. Each status
            ' comes from that stage's own flag: SI_HEAD POSTED '1', LS_HEAD POSTED '1' and RR
            ' POSTINGL '0', giving POSTED, POSTED, OPEN.
            Assert.Equal({"ORDER", "LOADING", "REMITTANCE"}, Column(.data, "STAGE"))
            Assert.Equal({"SI6004", "LS6004", "RR6004"}, Column(.data, "REFERENCE"))
            Assert.Equal({"POSTED", "POSTED", "OPEN"}, Column(.data, "STATUS"))

            ' An unknown number is reported in a message that repeats the number typed.
            .txtNo.Text = "SI6999"
            .Track()
            Assert.Contains("Invoice number SI6999 do not exist", TestDb.Messages)
        End With
    End Sub

    <Fact>
    Public Sub BrowseInvoiceListsADateRangeFiltersAndViews()
        ' The dates are Feb 1, Feb 2 and Feb 10, and the POSTED flags differ. A Feb 1–2 range
        ' takes both end days, shows posted and unposted alike, and leaves out SI6007.
        Invoice("SI6005", "C6B", "0", "2031-02-01")
        Invoice("SI6006", "C6C", "1", "2031-02-02")
        Invoice("SI6007", "C6B", "0", "2031-02-10")
        With F.frmBrowseInvoice
            .Visible = True
            .date1.Value = New Date(2031, 2, 1)
            .date2.Value = New Date(2031, 2, 2)
            .Button1.PerformClick()
            Assert.Equal({"SI6005", "SI6006"}, Column(.dataHead, "INVOICE"))
            ' Each invoice has two items, and the item grid's row count matches one invoice's two
            ' items.
            Assert.Equal(2, .dataItem.RowCount)

            ' Setting Text alone refilters the list, with no button press. A filter with '*' and
            ' an unmatched '[' must give an empty list and no message box.
            .txtFind.Text = "C6*["
            Assert.Empty(Column(.dataHead, "INVOICE"))
            Assert.Empty(TestDb.Messages)
            .txtFind.Text = "C6C"
            Assert.Equal({"SI6006"}, Column(.dataHead, "INVOICE"))
            ' With the filter leaving a single row, Button3 opens that row (SI6006) in frmInv.
            .Button3.PerformClick()
            Assert.Equal("SI6006", F.frmInv.txtNo.Text)
            Assert.Equal("C6C STORE C6C", F.frmInv.txtCustomer.Text)
        End With
    End Sub

    <Fact>
    Public Sub CancelInvoiceCancelsAnOpenInvoiceUnderTheRight()
        ' SI6008 is open and SI6009 is posted. The reason code WRONG is recreated so the combo has
        ' a value to select.
        Invoice("SI6008", "C6A", "0", "2031-03-01")
        Invoice("SI6009", "C6A", "1", "2031-03-01")
        Exec("DELETE FROM CANCEL_REASON WHERE CODE = 'WRONG'",
             "INSERT INTO CANCEL_REASON (CODE, DESCRIPTION) VALUES ('WRONG', 'WRONG ORDER')")
        With F.frmCancelInvoice
            .Visible = True
            .cboReason.SelectedValue = "WRONG"
            .txtNo.Text = "SI6009"
            ' The posted invoice is refused with its own message. At this step no sign-in has been
            ' made by this test.
            .Button2.PerformClick()
            Assert.Contains("Invoice is already posted", TestDb.Messages)

            ' CLERK lacks the cancel right. The invoice number stays in the box for the later
            ' ADMIN attempt, and STATUS is left as OPEN.
            TestDb.SignIn("CLERK", "CLERK")
            .txtNo.Text = "SI6008"
            .Button2.PerformClick()
            Assert.Contains("Access denied", TestDb.Messages)
            Assert.Equal("OPEN", Value("SELECT STATUS FROM SI_HEAD WHERE INVOICE = 'SI6008'"))

            TestDb.SignIn("ADMIN", "ADMINISTRATOR")
            ' The remarks are typed in lower case and read back as "DOUBLE ENTRY", so they are
            ' saved in upper case. CANCELLED_BY records the user signed in at that moment.
            .txtRemarks.Text = "double entry"
            .Button2.PerformClick()
            Assert.Contains("Invoice cancelled", TestDb.Messages)
            ' ItemArray follows the SELECT's column order, so the array below is compared position
            ' by position.
            Dim row = New BaseDao().queryRawSql("SELECT STATUS, CANCEL_REASON, CANCEL_REMARKS, CANCELLED_BY FROM SI_HEAD WHERE INVOICE = 'SI6008'").Rows(0)
            Assert.Equal({"CANCELLED", "WRONG", "DOUBLE ENTRY", "ADMIN"}, row.ItemArray.Select(Function(v) v.ToString).ToArray())
            Assert.Contains("SI6008", Column(.data, "INVOICE"))

            ' A second cancel of the same invoice gets its own message, different from the
            ' posted-invoice refusal.
            .txtNo.Text = "SI6008"
            .Button2.PerformClick()
            Assert.Contains("Invoice is already cancelled", TestDb.Messages)
        End With
    End Sub

    ''' <summary>A customer with the given number of unpaid invoices and one paid invoice.</summary>
    Private Sub Customer(ByVal cust As String, ByVal unpaid As Integer)
        ' All of the customer's receivable rows are replaced: one paid row with BALANCE 0, and
        ' unpaid rows named cust-1, cust-2 and so on, each with 100 net and 40 still owed.
        Exec("DELETE FROM CUSTOMER WHERE CUSTCODE = '" & cust & "'",
             "INSERT INTO CUSTOMER (CUSTCODE, CUSTNAME) VALUES ('" & cust & "', 'STORE " & cust & "')",
             "DELETE FROM ACC_MASTER_INVOICE WHERE CUSTCODE = '" & cust & "'",
             "INSERT INTO ACC_MASTER_INVOICE (INVOICE, CUSTCODE, NETSALE, BALANCE) VALUES ('" & cust & "-PAID', '" & cust & "', 100, 0)")
        ' With unpaid = 0 the loop body never runs, which leaves only the paid row.
        For i = 1 To unpaid
            Exec("INSERT INTO ACC_MASTER_INVOICE (INVOICE, CUSTCODE, NETSALE, BALANCE) VALUES ('" & cust & "-" & i & "', '" & cust & "', 100, 40)")
        Next
    End Sub

    <Fact>
    Public Sub BlockAndUnblockACustomerWithAndWithoutTheRight()
        ' C6D owes nothing, so any block on it comes only from the buttons.
        Customer("C6D", 0)
        With F.frmBlockCustomerList
            .Visible = True
            TestDb.SignIn("CLERK", "CLERK")
            .txtCode.Text = "C6D"
            ' The denied block leaves customerIsBlock false.
            .btnBlock.PerformClick()
            Assert.Contains("Access denied", TestDb.Messages)
            Assert.False(New CustomerDao().customerIsBlock("C6D"))

            TestDb.SignIn("ADMIN", "ADMINISTRATOR")
            .txtCode.Text = "C6D"
            .txtNote.Text = "bounced check"
            .btnBlock.PerformClick()
            Assert.Contains("Customer C6D is blocked", TestDb.Messages)
            Assert.True(New CustomerDao().customerIsBlock("C6D"))
            Assert.Contains("C6D", Column(.data, "CUSTCODE"))
            ' Each block writes a history row. Ordering by ID descending puts the newest action
            ' first.
            Assert.Equal("BLOCK", Value("SELECT ACTION FROM CUSTOMER_BLOCK_HISTORY WHERE CUSTCODE = 'C6D' ORDER BY ID DESC"))

            ' CLERK cannot unblock: the customer stays blocked. Only the state is checked at this
            ' step, not a message.
            TestDb.SignIn("CLERK", "CLERK")
            .txtCode.Text = "C6D"
            .btnUnblock.PerformClick()
            Assert.True(New CustomerDao().customerIsBlock("C6D"))

            TestDb.SignIn("ADMIN", "ADMINISTRATOR")
            .txtCode.Text = "C6D"
            .btnUnblock.PerformClick()
            Assert.Contains("Customer C6D is unblocked", TestDb.Messages)
            Assert.False(New CustomerDao().customerIsBlock("C6D"))
            ' Once unblocked, C6D leaves the list, because it has no unpaid invoices to keep it
            ' there.
            Assert.DoesNotContain("C6D", Column(.data, "CUSTCODE"))

            .txtCode.Text = "NOSUCH"
            .btnBlock.PerformClick()
            Assert.Contains("Invalid customer code", TestDb.Messages)
        End With
    End Sub

    <Fact>
    Public Sub UnpaidInvoiceCountFromTheSetupBlocksUntilForcedOrUnblockedToday()
        ' C6E has 3 unpaid rows and C6F has 2. The count below is 3, not 4, so the paid row with
        ' BALANCE 0 is not counted.
        Customer("C6E", 3)
        Customer("C6F", 2)
        Assert.Equal(3, New CustomerDao().getUnpaidInvoiceCount("C6E"))
        ' The lambda reads the grid again on each call, so after every refresh it sees the current
        ' rows.
        Dim listed = Function() Column(F.frmBlockCustomerList.data, "CUSTCODE")
        With F.frmBlockCustomerList
            .Visible = True
            ' With the limit at 3, C6E (3 unpaid) is listed and C6F (2) is not, so a customer is
            ' listed once its count reaches the limit.
            .btnRefresh.PerformClick()
            Assert.Contains("C6E", listed())
            Assert.DoesNotContain("C6F", listed())
            Dim row = .data.Rows(listed().IndexOf("C6E"))
            Assert.Equal(3, CInt(row.Cells("UNPAID_INVOICES").Value))
            ' INVOICE_LIMIT shows the setup value. BLOCK is still false, so being listed does not
            ' block the customer by itself.
            Assert.Equal(3, CInt(row.Cells("INVOICE_LIMIT").Value))
            Assert.False(CBool(row.Cells("BLOCK").Value))

            ' The limit is lowered to 2 so C6F qualifies. Finally puts back 3 even if the
            ' assertion fails, because SETUP is shared by every later test.
            Exec("UPDATE SETUP SET TEXT_VALUE = '2' WHERE NAME = 'CUSTOMER_BLOCK_INVOICE_COUNT'")
            Try
                .btnRefresh.PerformClick()
                Assert.Contains("C6F", listed())
            Finally
                Exec("UPDATE SETUP SET TEXT_VALUE = '3' WHERE NAME = 'CUSTOMER_BLOCK_INVOICE_COUNT'")
            End Try

            .txtCode.Text = "C6E"
            .btnForce.PerformClick()
            Assert.True(New CustomerDao().customerIsForceUnBlock("C6E"))
            ' The grid is refreshed after the force button, since the C6E row already shows
            ' FORCE_UN_BLOCK.
            Assert.True(CBool(.data.Rows(listed().IndexOf("C6E")).Cells("FORCE_UN_BLOCK").Value))

            .txtCode.Text = "C6E"
            .btnToday.PerformClick()
            Assert.True(New CustomerDao().customerIsUnBlockToday("C6E"))
            Assert.True(CBool(.data.Rows(listed().IndexOf("C6E")).Cells("UNBLOCK_TODAY").Value))

            ' Blocking again takes back both unblocks.
            .txtCode.Text = "C6E"
            .btnBlock.PerformClick()
            Assert.False(New CustomerDao().customerIsForceUnBlock("C6E"))
            Assert.False(New CustomerDao().customerIsUnBlockToday("C6E"))
        End With
    End Sub

    ''' <summary>
    ''' Remittance RR6101 (posted) received check CHK6A for two invoices (1,000 and 500) and CHK6B
    ''' (250.50) on May 1, and CHK6C on May 20; company bank BDO6 takes deposits.
    ''' </summary>
    Friend Shared Sub Checks()
        ' BDO6 is a company bank (CUSTOMER_BANK 0) with deposit form BDO_SLIP. BPI6 is the
        ' customer bank the checks are drawn on. Earlier DP6101 header and detail rows are removed
        ' so every check starts on hand.
        Exec("DELETE FROM BANK WHERE CODE IN ('BDO6', 'BPI6')",
            "INSERT INTO BANK (CODE, NAME, CUSTOMER_BANK, DEPOSIT_FORM) VALUES ('BDO6', 'BDO', 0, 'BDO_SLIP')",
            "INSERT INTO BANK (CODE, NAME, CUSTOMER_BANK) VALUES ('BPI6', 'BPI', 1)",
            "DELETE FROM RR WHERE RRNO = 'RR6101'",
            "DELETE FROM DEPOSIT WHERE REFERENCE = 'DP6101'", "DELETE FROM DEPOSIT_DETAIL WHERE REFERENCE = 'DP6101'")
        ' Each string supplies NUM, INVOICE, CHECKNO, CHECKDATE and AMOUNT. CHK6A spans two lines
        ' (1000 + 500), and CHK6C is dated May 20, after the May 10 deposit.
        For Each line In {"1, 'SI6101', 'CHK6A', '2031-05-01', 1000", "2, 'SI6102', 'CHK6A', '2031-05-01', 500",
                          "3, 'SI6103', 'CHK6B', '2031-05-01', 250.5", "4, 'SI6104', 'CHK6C', '2031-05-20', 300"}
            ' All four lines belong to one posted remittance (POSTINGL '1') dated May 1, drawn on
            ' BPI6 branch MAIN.
            Exec("INSERT INTO RR (RRNO, RRDATE, POSTINGL, BANK_CODE, BRANCH, NUM, INVOICE, CHECKNO, CHECKDATE, AMOUNT) VALUES ('RR6101', '2031-05-01', '1', 'BPI6', 'MAIN', " & line & ")")
        Next
    End Sub

    ''' <summary>
    ''' Check numbers from CASH002_LIST. The tests use this list as the checks not yet deposited.
    ''' </summary>
    Friend Shared Function OnHand() As List(Of String)
        Return New BaseDao().querySP("CASH002_LIST").Rows.Cast(Of DataRow).Select(Function(r) r("CHECKNO").ToString).ToList()
    End Function

    ''' <summary>
    ''' Saves deposit DP6101 to BDO6 on May 10 with the given checks, as frmDeposit saves its rows:
    ''' each row filled from the check lookup.
    ''' </summary>
    Friend Shared Sub SaveDeposit(ByVal ParamArray checks() As String)
        Dim dao As New DepositDao
        ' Called with an empty reference to get the item table's columns, which the loop then
        ' fills.
        Dim items As DataTable = dao.getDepositItems("")
        For Each check In checks
            Dim found = dao.getCheck(check).Rows(0)
            ' Rows.Add is positional, so the values must follow the table's column order. The
            ' first value is left empty, and the saved rows come back with NUM 1 and 2.
            items.Rows.Add(Nothing, found("BANK_CODE"), found("BRANCH"), found("CHECKNO"), found("CHECK_DATE"), found("AMOUNT"), DBNull.Value)
        Next
        dao.add("DP6101", New Date(2031, 5, 10), New Date(2031, 5, 10), "BDO6", "", "BDO_SLIP", items)
    End Sub

    <Fact>
    Public Sub ADepositOfTwoChecksSavesWithItsItemsAndTakesThemOffTheChecksOnHand()
        Checks()
        Dim dao As New DepositDao
        ' For May 10 the lookup gives CHK6A and CHK6B but not CHK6C (dated May 20).
        ' DataTable.Select keeps only this test's checks and sorts them by CHECKNO.
        Assert.Equal({"CHK6A", "CHK6B"}, dao.listCheckByDepositDate(New Date(2031, 5, 10)).Select("CHECKNO LIKE 'CHK6%'", "CHECKNO").Select(Function(r) r("CHECKNO").ToString))
        ' A check's amount is totalled over its remittance lines: CHK6A = 1000 + 500 = 1500.
        Assert.Equal(1500.0, CDbl(dao.getCheck("CHK6A").Rows(0)("AMOUNT")))
        SaveDeposit("CHK6A", "CHK6B")

        Dim items = dao.getDepositItems("DP6101")
        Assert.Equal({"CHK6A", "CHK6B"}, items.Rows.Cast(Of DataRow).Select(Function(r) r("CHECK_NUMBER").ToString))
        Assert.Equal({1, 2}, items.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("NUM"))))
        Dim listed = New BaseDao().querySP("CASH001_LIST").Select("REFERENCE = 'DP6101'")
        Assert.Equal(2, CInt(listed(0)("CHECKS")))
        ' CHECKS counts 2 checks, not the 3 remittance lines, and AMOUNT = 1500 + 250.5 = 1750.5.
        Assert.Equal(1750.5, CDbl(listed(0)("AMOUNT")))
        Assert.DoesNotContain("CHK6A", OnHand())
        Assert.DoesNotContain("CHK6B", OnHand())
        Assert.Contains("CHK6C", OnHand())
        ' A deposited check is no longer returned by getCheck.
        Assert.Equal(0, dao.getCheck("CHK6A").Rows.Count)
        Assert.Equal("DP6101", New BaseDao().querySP("CASH002_LIST_DEPOSITED").Select("CHECKNO = 'CHK6B'")(0)("DEPOSIT_REFERENCE"))

        ' Saved again without CHK6B, which goes back on hand; deleted, both do.
        Dim kept = dao.getDepositItems("DP6101")
        ' AcceptChanges removes the deleted row from the table, so update receives only CHK6A.
        ' Without it, the row would stay in the table marked as Deleted.
        kept.Rows(1).Delete()
        kept.AcceptChanges()
        ' Saving with only CHK6A replaces the items, so CHK6B goes back on hand.
        dao.update("DP6101", New Date(2031, 5, 10), New Date(2031, 5, 10), "BDO6", "", "BDO_SLIP", kept)
        Assert.Equal(1, dao.getDepositItems("DP6101").Rows.Count)
        Assert.Contains("CHK6B", OnHand())
        ' Deleting the deposit frees CHK6A and removes the DEPOSIT header.
        dao.deleteDeposit("DP6101")
        Assert.Contains("CHK6A", OnHand())
        Assert.False(recordexist("DP6101", "DEPOSIT", "REFERENCE"))
    End Sub

    <Fact>
    Public Sub DepositPrintShowsTheDepositFormOfTheDeposit()
        ' DP6001 has a deposit form; DP6002 has NULL.
        Exec("DELETE FROM DEPOSIT WHERE REFERENCE IN ('DP6001', 'DP6002')",
             "INSERT INTO DEPOSIT (REFERENCE, DEPOSIT_BANK_CODE, DEPOSIT_FORM) VALUES ('DP6001', 'BDO', 'BDO_SLIP')",
             "INSERT INTO DEPOSIT (REFERENCE, DEPOSIT_BANK_CODE, DEPOSIT_FORM) VALUES ('DP6002', 'BDO', NULL)")
        With F.frmDepositPrint
            .Visible = True
            .Print("DP6001")
            ' The report name is the deposit's DEPOSIT_FORM plus ".rpt": BDO_SLIP gives
            ' BDO_SLIP.rpt.
            Assert.Contains("Report: BDO_SLIP.rpt", .CR.ReportText)
            Assert.Contains("DP6001", .CR.ReportText)
            ' With no deposit form, a message names the deposit.
            .Print("DP6002")
            Assert.Contains("Deposit DP6002 has no deposit form", TestDb.Messages)
        End With
    End Sub
End Class
