''' <summary>
''' Check vouchers, supplier adjustments, payables and receivables against the stand-in.
''' </summary>
Public Class AccountingTests
    ''' <summary>
    ''' Each test instance calls TestDb.Init and shows frmMain once, as the disbursement tests do.
    ''' </summary>
    Public Sub New()
        TestDb.Init()
        If Not MyProject.Forms.frmMain.Visible Then MyProject.Forms.frmMain.Show()
    End Sub

    ''' <summary>
    ''' Shortcut to the project's default form instances, so every F.frmVoucher within a test is the
    ''' same form object and keeps its state between steps.
    ''' </summary>
    Private ReadOnly Property F As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property

    Private Shared Sub Exec(ByVal ParamArray sqls() As String)
        For Each s As String In sqls
            Call New BaseDao().executeRawSql(s)
        Next
    End Sub

    ''' <summary>
    ''' Values of one column as trimmed strings in row order, so trailing spaces in stored codes do
    ''' not affect the comparisons.
    ''' </summary>
    Private Shared Function Column(ByVal t As DataTable, ByVal name As String) As List(Of String)
        Return t.Rows.Cast(Of DataRow).Select(Function(r) r(name).ToString.Trim).ToList()
    End Function

    ''' <summary>A supplier with posted purchase books (company C14) and one posted DEBIT adjustment of 100.</summary>
    Friend Shared Sub Supplier(ByVal sp As String, ByVal ParamArray books() As String)
        ' Each DELETE comes before its INSERT so a rerun starts clean; the one posted DEBIT
        ' adjustment gets record id "SA" & sp & "-1", the id the cancel test later expects back.
        Exec("DELETE FROM SUPPLIER WHERE SPCODE = '" & sp & "'",
             "INSERT INTO SUPPLIER (SPCODE, SPNAME) VALUES ('" & sp & "', 'SUPPLIER " & sp & "')",
             "DELETE FROM BANK WHERE CODE = 'BK14'",
             "INSERT INTO BANK (CODE, NAME, ACCOUNT_ID, CUSTOMER_BANK) VALUES ('BK14', 'BANK FOURTEEN', '1014', 0)",
             "DELETE FROM VOUCHER_CANCEL_REASON WHERE CODE = 'CR14'",
             "INSERT INTO VOUCHER_CANCEL_REASON (CODE, DESCRIPTION) VALUES ('CR14', 'WRONG AMOUNT')",
             "DELETE FROM SUPPLIER_ADJUSTMENTS WHERE SPCODE = '" & sp & "'",
             "INSERT INTO SUPPLIER_ADJUSTMENTS (REFERENCE_NO, NUM, INVDATE, SOURCE, RECORD_ID, SPCODE, ADJUSTMENT_TYPE, ADJUSTMENT_CODE, ADJUSTMENT_NAME, AMOUNT, POSTED) VALUES ('SA" &
                sp & "', 1, '2031-03-01', 'ADJUSTMENTS', 'SA" & sp & "-1', '" & sp & "', 'DEBIT', 'BO', 'BAD ORDER', 100, 1)")
        ' Each book is "reference:payable:day"; the day is a single digit appended after "-0" in
        ' the invoice date, so only 1 to 9 fit, and the payable goes into the SQL unquoted, so it
        ' must be a number.
        For Each b In books
            Dim parts = b.Split(":")
            Exec("DELETE FROM PURCHASE_BOOK WHERE REFERENCE_NO = '" & parts(0) & "'",
                 "INSERT INTO PURCHASE_BOOK (REFERENCE_NO, INVDATE, SPCODE, SPNAME, SP_INVOICE, DELIVER_TO, PAYABLE, POSTED) VALUES ('" &
                    parts(0) & "', '2031-03-0" & parts(2) & "', '" & sp & "', 'SUPPLIER " & sp & "', 'INV" & parts(0) & "', 'C14', " & parts(1) & ", 1)")
        Next
    End Sub

    ''' <summary>Runs act once the modal dialog shows.</summary>
    Private Shared Sub OnDialog(ByVal dialog As Func(Of Form), ByVal act As Action)
        ' Polls every 50 ms on a WinForms Timer, whose Tick still fires while the modal dialog's
        ' loop runs; the timer is stopped before act so act runs only once, and it must be armed
        ' before the click that opens the dialog.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If Not dialog().Visible Then Return
                               t.Stop()
                               act()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>As a user does: number, payee, every payable and adjustment ticked, Save.</summary>
    Private Sub SaveVoucher(ByVal ref As String, ByVal sp As String)
        With F.frmVoucher
            ' Update and posted mode are both cleared first, so the form starts as a new, unposted
            ' voucher even after an earlier step left it in another mode.
            .setUpdateMode(False)
            .setPostedMode(False)
            .Visible = True
            .newVoucher()
            .txtRef.Text = ref
            .txtSpcode.Text = sp
            ' loadSupplier fills both grids from txtSpcode; the rows are then ticked straight in
            ' their DataTables, and total recomputes the amounts from them before Save.
            .loadSupplier()
            For Each grid In {.dgPayables, .dgAdjustments}
                For Each row As DataRow In CType(grid.DataSource, DataTable).Rows
                    row("SELECT") = True
                Next
            Next
            .total()
            .cboBank.SelectedValue = "BK14"
            .txtCheck.Text = "CHK" & ref
            .btnSave.PerformClick()
        End With
        ' Messages is not cleared here, so Contains finds the save message among any earlier ones.
        Assert.Contains("Voucher saved", TestDb.Messages)
    End Sub

    Private Sub Post()
        OnDialog(Function() F.frmPostVoucher, Sub() F.frmPostVoucher.Button2.PerformClick())
        F.frmVoucher.btnPost.PerformClick()
    End Sub

    <Fact>
    Public Sub AVoucherOverTwoPayablesPostsSignsAndReleasesInOrder()
        ' Two posted books of 1000 and 500 plus the fixture's posted 100 debit adjustment: amount
        ' 1,500, debit 100, payable 1,500 - 100 = 1,400.
        Supplier("SP14", "PB1401:1000:1", "PB1402:500:2")
        ' Any CV1401 voucher and its invoice links from an earlier run are removed so the save
        ' starts as new.
        Exec("DELETE FROM VOUCHER WHERE REFERENCE_NO = 'CV1401'", "DELETE FROM VOUCHER_INVOICE WHERE VOUCHER_NO = 'CV1401'")
        SaveVoucher("CV1401", "SP14")
        With F.frmVoucher
            Assert.Equal("1,500.00", .txtAmount.Text)
            Assert.Equal("100.00", .txtDebit.Text)
            Assert.Equal("1,400.00", .txtPayable.Text)
            Assert.Equal("OPEN", .txtStatus.Text)
            Assert.Equal(1400.0, CDbl(Value("SELECT PAYABLE FROM VOUCHER WHERE REFERENCE_NO = 'CV1401'")))
            ' The payables and the adjustment are the voucher's now: another voucher is not offered them.
            Dim dao As New VoucherDao
            Assert.Empty(dao.getPayableSearchList("SP14", "CV1499").Rows)
            Assert.Empty(dao.getAdjustmentSearchList("SP14", "CV1499").Rows)

            ' Saved again in update mode; signing before posting is refused.
            .btnSave.PerformClick()
            Assert.Contains("Voucher saved", TestDb.Messages)
            .setPostedMode(True)
            .loadVoucher("CV1401")
            TestDb.Messages.Clear()
            .btnSign.PerformClick()
            Assert.Contains("Only a posted voucher can be signed", TestDb.Messages)
            .setPostedMode(False)
            ' The post dialog is answered with Button2 unchanged; the voucher then stores ADMIN as
            ' checker and MANAGER as approver, and any further Save is refused.
            Post()
            Assert.Contains("Voucher posted", TestDb.Messages)
            Assert.Equal("ADMIN", Value("SELECT POSTED_CHECK_BY FROM VOUCHER WHERE REFERENCE_NO = 'CV1401'"))
            Assert.Equal("MANAGER", Value("SELECT POSTED_APPROVED_BY FROM VOUCHER WHERE REFERENCE_NO = 'CV1401'"))
            TestDb.Messages.Clear()
            .btnSave.PerformClick()
            Assert.Contains("Voucher already posted", TestDb.Messages)

            ' blankVoucher empties the form before loading, so the grid shows what the saved
            ' voucher holds: both books in reference order and the same 1,400 payable.
            .setPostedMode(True)
            .blankVoucher()
            .loadVoucher("CV1401")
            Assert.Equal({"PB1401", "PB1402"}, Column(.dgPayables.DataSource, "REFERENCE_NO"))
            Assert.Equal("1,400.00", .txtPayable.Text)
            TestDb.Messages.Clear()
            .btnRelease.PerformClick()
            Assert.Contains("Only a signed voucher can be released", TestDb.Messages)
            .btnSign.PerformClick()
            Assert.Equal("SIGNED", .txtStatus.Text)
            ' The release date is set in the dialog before Button2, and RELEASE_DATE keeps it; the
            ' check compares the date part only.
            OnDialog(Function() F.frmReleaseVoucher, Sub()
                                                        F.frmReleaseVoucher.dt.Value = New Date(2031, 3, 20)
                                                        F.frmReleaseVoucher.Button2.PerformClick()
                                                    End Sub)
            .btnRelease.PerformClick()
            Assert.Equal("RELEASED", .txtStatus.Text)
            Assert.Equal(New Date(2031, 3, 20), CDate(Value("SELECT RELEASE_DATE FROM VOUCHER WHERE REFERENCE_NO = 'CV1401'")).Date)
            ' Messages is cleared right before, so both refusals below come from these two clicks
            ' on a RELEASED voucher.
            TestDb.Messages.Clear()
            .btnCancel.PerformClick()
            .btnReopen.PerformClick()
            Assert.Contains("Only a posted voucher not yet released can be cancelled", TestDb.Messages)
            Assert.Contains("Only a posted voucher not yet signed can be reopened", TestDb.Messages)
        End With
    End Sub

    <Fact>
    Public Sub ACancelledVoucherFreesItsPayablesAndAdjustments()
        ' One book of 700 plus the fixture adjustment; once the voucher is saved and posted,
        ' neither is offered to another voucher, even with an empty voucher number.
        Supplier("SP15", "PB1501:700:3")
        Exec("DELETE FROM VOUCHER WHERE REFERENCE_NO = 'CV1501'", "DELETE FROM VOUCHER_INVOICE WHERE VOUCHER_NO = 'CV1501'")
        SaveVoucher("CV1501", "SP15")
        Post()
        Dim dao As New VoucherDao
        Assert.Empty(dao.getPayableSearchList("SP15", "").Rows)
        With F.frmVoucher
            .setPostedMode(True)
            .loadVoucher("CV1501")
            ' Cancelling needs a reason and remarks in frmCancelVoucher; the cancel list later
            ' shows the reason by its description and the remarks in upper case.
            OnDialog(Function() F.frmCancelVoucher, Sub()
                                                       F.frmCancelVoucher.cboReason.SelectedValue = "CR14"
                                                       F.frmCancelVoucher.txtRemarks.Text = "typo in amount"
                                                       F.frmCancelVoucher.Button2.PerformClick()
                                                   End Sub)
            .btnCancel.PerformClick()
            Assert.Contains("Voucher cancelled", TestDb.Messages)
            Assert.Equal("CANCELLED", .txtStatus.Text)
        End With
        ' After cancelling, the book and the adjustment line (record id SASP15-1 from Supplier)
        ' are offered again.
        Assert.Equal({"PB1501"}, Column(dao.getPayableSearchList("SP15", ""), "REFERENCE_NO"))
        Assert.Equal({"SASP15-1"}, Column(dao.getAdjustmentSearchList("SP15", ""), "RECORD_ID"))
        F.frmVoucherListCancel.Visible = True
        F.frmVoucherListCancel.loadList()
        Dim list As DataTable = F.frmVoucherListCancel.Data.DataSource
        ' The row is looked up by reference, since other cancelled vouchers can be in the list
        ' too.
        Dim row = list.Rows.Cast(Of DataRow).First(Function(r) r("REFERENCE_NO").ToString = "CV1501")
        Assert.Equal("WRONG AMOUNT", row("CANCEL_REASON"))
        Assert.Equal("TYPO IN AMOUNT", row("CANCEL_REMARKS"))
    End Sub
    <Fact>
    Public Sub APostedSupplierAdjustmentCountsInTheSuppliersBalance()
        ' SP16 has no books, only the fixture's posted 100 debit adjustment.
        Supplier("SP16")
        ' These type codes supply the descriptions the saved lines carry.
        Exec("DELETE FROM SUPPLIER_ADJUSTMENTS_TYPE WHERE CODE IN ('BO', 'PA')",
             "INSERT INTO SUPPLIER_ADJUSTMENTS_TYPE (CODE, DESCRIPTION) VALUES ('BO', 'BAD ORDER'), ('PA', 'PRICE ADJ')")
        Dim dao As New SupplierAdjustmentDao
        ' Two lines typed into the supplier adjustment screen: a debit of 300 and a credit of 50.
        With F.frmSupplierAdjustment
            .setPosteMode(False)
            .Visible = True
            .newSupplierAdjustment()
            .txtRef.Text = "SA1601"
            .txtSpcode.Text = "SP16"
            .invDate.Value = New Date(2031, 3, 5)
            ' Codes typed in lower case come back upper case with their type's description; the
            ' first line has no TYPE typed and is saved as DEBIT, the second is set to C and saved
            ' as CREDIT.
            AccountingDisbursementTests.Type(.Data, 0, "CODE", "bo") : AccountingDisbursementTests.Type(.Data, 0, "AMOUNT", 300)
            AccountingDisbursementTests.Type(.Data, 0, "DOC_NUMBER", "DM-1")
            AccountingDisbursementTests.Type(.Data, 1, "CODE", "pa") : AccountingDisbursementTests.Type(.Data, 1, "AMOUNT", 50)
            AccountingDisbursementTests.Type(.Data, 1, "TYPE", "C")
            .Button1.PerformClick()
            Assert.Equal({"Record saved"}, TestDb.Messages)
            Assert.Equal("2", .txtCount.Text)
        End With
        ' Each record id is the reference plus the line number; the credit line has an empty
        ' DOC_NUMBER, which shows as an empty last field.
        Assert.Equal({"SA1601-1:BO:BAD ORDER:DEBIT:300:DM-1", "SA1601-2:PA:PRICE ADJ:CREDIT:50:"}, dao.getAdjustmentItems("SA1601").Rows.Cast(Of DataRow).Select(
                     Function(r) String.Join(":", r("RECORD_ID"), r("CODE"), r("DESCRIPTION"), r("TYPE"), CDec(r("AMOUNT")).ToString("0"), r("DOC_NUMBER"))))
        Assert.Contains("SA1601", Column(dao.getAdjustmentList(False), "REFERENCE_NO"))
        ' Only posted adjustments count here, so before SA1601 is posted the total is the
        ' fixture's 100.
        F.frmReceivableDetails.Visible = True
        F.frmReceivableDetails.cboSupplier.SelectedValue = "SP16"
        F.frmReceivableDetails.Button2.PerformClick()
        Assert.Equal("100.00", F.frmReceivableDetails.txtTotal.Text)

        dao.postSupplierAdjustment("SA1601")
        Assert.Contains("SA1601", Column(dao.getAdjustmentList(True), "REFERENCE_NO"))
        F.frmReceivableDetails.Button2.PerformClick()
        ' After posting: 100 + 300 - 50 = 350.
        Assert.Equal("350.00", F.frmReceivableDetails.txtTotal.Text)
        F.fromSupplierAR.Visible = True
        F.fromSupplierAR.loadSummary()
        Dim summary As DataTable = F.fromSupplierAR.Data.DataSource
        Dim row = summary.Rows.Cast(Of DataRow).First(Function(r) r("SPCODE").ToString = "SP16")
        ' The AR summary splits the same figures: debit 100 + 300 = 400, credit 50, balance 400 -
        ' 50 = 350; the details list three rows, the fixture line and the two new ones.
        Assert.Equal({400D, 50D, 350D}, {CDec(row("DEBIT")), CDec(row("CREDIT")), CDec(row("BALANCE"))})
        Assert.Equal(3, CType(New SupplierAdjustmentDao().getARDetails("SP16"), DataTable).Rows.Count)

        ' Reopened, it leaves the balance; a posted one is not deleted by a new save.
        dao.reOpenSupplierAdjustment("SA1601")
        F.frmReceivableDetails.Button2.PerformClick()
        Assert.Equal("100.00", F.frmReceivableDetails.txtTotal.Text)
        dao.postSupplierAdjustment("SA1601")
        ' SA1601 is posted again first, so the delete meets a posted adjustment and both items
        ' remain.
        dao.deleteSupplierAdjustment("SA1601")
        Assert.Equal(2, dao.getAdjustmentItems("SA1601").Rows.Count)

        ' Posted, its blank entry line is no line to delete.
        TestDb.Messages.Clear()
        With F.frmSupplierAdjustment
            .setPosteMode(True)
            .Visible = True
            .loadFromList("SA1601")
            ' Row 2 is the grid's blank entry row after the two saved lines; deleting it while
            ' posted gives only the "No record found" message.
            .Data.CurrentCell = .Data.Rows(2).Cells("CODE")
            .BTN_DELETE_SELECTED.PerformClick()
            Assert.Equal({"No record found"}, TestDb.Messages)

            ' Reopened, a line deleted from the grid is gone after Save And Print, and a line with
            ' only an amount is refused.
            dao.reOpenSupplierAdjustment("SA1601")
            .setPosteMode(False)
            .loadFromList("SA1601")
            ' Only row 1, the credit line, is selected before the Delete key, so that row leaves
            ' the grid, and Button9 saves what remains, one item.
            .Data.ClearSelection()
            .Data.Rows(1).Selected = True
            Key(.Data, Keys.Delete)
            .Button9.PerformClick()
            Assert.Equal(1, dao.getAdjustmentItems("SA1601").Rows.Count)
            ' Row 1 is now the blank entry row; an amount there without a code makes Button1
            ' refuse the save.
            AccountingDisbursementTests.Type(.Data, 1, "AMOUNT", 20)
            .Button1.PerformClick()
            Assert.Contains("Some of the item do not have code", TestDb.Messages)
        End With
    End Sub

    <Fact>
    Public Sub ThePayablesOfACompanyAddUp()
        ' Beside SP17's two posted C14 books of 1000 and 500, PB1703 is posted but for C15, and
        ' PB1704 is for C14 but not posted, so each filter below can be seen to drop one.
        Supplier("SP17", "PB1701:1000:1", "PB1702:500:2")
        Exec("DELETE FROM COMPANY WHERE IDNO = 'C14'", "INSERT INTO COMPANY (IDNO, NAME) VALUES ('C14', 'COMPANY FOURTEEN')",
             "DELETE FROM PURCHASE_BOOK WHERE REFERENCE_NO IN ('PB1703', 'PB1704')",
             "INSERT INTO PURCHASE_BOOK (REFERENCE_NO, INVDATE, SPCODE, SPNAME, DELIVER_TO, PAYABLE, POSTED) VALUES ('PB1703', '2031-03-02', 'SP17', 'SUPPLIER SP17', 'C15', 250, 1)",
             "INSERT INTO PURCHASE_BOOK (REFERENCE_NO, INVDATE, SPCODE, SPNAME, DELIVER_TO, PAYABLE, POSTED) VALUES ('PB1704', '2031-03-02', 'SP17', 'SUPPLIER SP17', 'C14', 900, 0)")
        ' For one company and supplier only posted C14 books count: PB1701 and PB1702, 1000 + 500
        ' = 1,500.
        With F.frmPayablePerCompanyDetail
            .Visible = True
            .cboCompany.SelectedValue = "C14"
            .cboSupplier.SelectedValue = "SP17"
            .Button2.PerformClick()
            Assert.Equal({"PB1701", "PB1702"}, Column(.Data.DataSource, "REFERENCE_NO"))
            Assert.Equal("1,500.00", .txtTotal.Text)
        End With
        With F.frmPayablePerCompany
            .Visible = True
            .cboCompany.SelectedValue = "C14"
            ' With the cutoff at month end both C14 books count (1500); a cutoff on the first day
            ' keeps PB1701, dated that day, and drops PB1702, dated the second, so the cutoff
            ' includes its own day.
            .Date1.Value = New Date(2031, 3, 31)
            .Button2.PerformClick()
            Dim t As DataTable = .Data.DataSource
            Assert.Equal(1500D, CDec(t.Rows.Cast(Of DataRow).First(Function(r) r("SPCODE").ToString = "SP17")("PAYABLE")))
            ' A cutoff before the second invoice leaves it out.
            .Date1.Value = New Date(2031, 3, 1)
            .Button2.PerformClick()
            t = .Data.DataSource
            Assert.Equal(1000D, CDec(t.Rows.Cast(Of DataRow).First(Function(r) r("SPCODE").ToString = "SP17")("PAYABLE")))
        End With
        ' Across all companies the posted C15 book is added: 1000 + 500 + 250 = 1750, and the
        ' unposted 900 still does not count.
        With F.frmPayableAllCompany
            .Visible = True
            .Date1.Value = New Date(2031, 3, 31)
            .Button2.PerformClick()
            Dim t As DataTable = .Data.DataSource
            Assert.Equal(1750D, CDec(t.Rows.Cast(Of DataRow).First(Function(r) r("SPCODE").ToString = "SP17")("PAYABLE")))
        End With
        F.frmSupplierAP.Visible = True
        F.frmSupplierAP.loadSummary()
        Dim ap As DataTable = F.frmSupplierAP.Data.DataSource
        ' The AP summary holds SP17 in two rows, 1500 and 250, matching the C14 total and the C15
        ' book in that order, while the unposted 900 appears in neither.
        Assert.Equal({1500D, 250D}, ap.Rows.Cast(Of DataRow).Where(Function(r) r("SPCODE").ToString = "SP17").Select(Function(r) CDec(r("PAYABLE"))))
    End Sub
End Class
