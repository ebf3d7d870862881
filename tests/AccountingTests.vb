''' <summary>
''' Check vouchers, supplier adjustments, payables and receivables against the stand-in.
''' </summary>
Public Class AccountingTests
    Public Sub New()
        TestDb.Init()
        If Not MyProject.Forms.frmMain.Visible Then MyProject.Forms.frmMain.Show()
    End Sub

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

    Private Shared Function Value(ByVal sql As String) As Object
        Return New BaseDao().queryRawSql(sql).Rows(0)(0)
    End Function

    Private Shared Function Column(ByVal t As DataTable, ByVal name As String) As List(Of String)
        Return t.Rows.Cast(Of DataRow).Select(Function(r) r(name).ToString.Trim).ToList()
    End Function

    ''' <summary>A supplier with posted purchase books (company C14) and one posted DEBIT adjustment of 100.</summary>
    Friend Shared Sub Supplier(ByVal sp As String, ByVal ParamArray books() As String)
        Exec("DELETE FROM SUPPLIER WHERE SPCODE = '" & sp & "'",
             "INSERT INTO SUPPLIER (SPCODE, SPNAME) VALUES ('" & sp & "', 'SUPPLIER " & sp & "')",
             "DELETE FROM BANK WHERE CODE = 'BK14'",
             "INSERT INTO BANK (CODE, NAME, ACCOUNT_ID, CUSTOMER_BANK) VALUES ('BK14', 'BANK FOURTEEN', '1014', 0)",
             "DELETE FROM VOUCHER_CANCEL_REASON WHERE CODE = 'CR14'",
             "INSERT INTO VOUCHER_CANCEL_REASON (CODE, DESCRIPTION) VALUES ('CR14', 'WRONG AMOUNT')",
             "DELETE FROM SUPPLIER_ADJUSTMENTS WHERE SPCODE = '" & sp & "'",
             "INSERT INTO SUPPLIER_ADJUSTMENTS (REFERENCE_NO, NUM, INVDATE, SOURCE, RECORD_ID, SPCODE, ADJUSTMENT_TYPE, ADJUSTMENT_CODE, ADJUSTMENT_NAME, AMOUNT, POSTED) VALUES ('SA" &
                sp & "', 1, '2031-03-01', 'ADJUSTMENTS', 'SA" & sp & "-1', '" & sp & "', 'DEBIT', 'BO', 'BAD ORDER', 100, 1)")
        For Each b In books
            Dim parts = b.Split(":")
            Exec("DELETE FROM PURCHASE_BOOK WHERE REFERENCE_NO = '" & parts(0) & "'",
                 "INSERT INTO PURCHASE_BOOK (REFERENCE_NO, INVDATE, SPCODE, SPNAME, SP_INVOICE, DELIVER_TO, PAYABLE, POSTED) VALUES ('" &
                    parts(0) & "', '2031-03-0" & parts(2) & "', '" & sp & "', 'SUPPLIER " & sp & "', 'INV" & parts(0) & "', 'C14', " & parts(1) & ", 1)")
        Next
    End Sub

    ''' <summary>Runs act once the modal dialog shows.</summary>
    Private Shared Sub OnDialog(ByVal dialog As Func(Of Form), ByVal act As Action)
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
            .setUpdateMode(False)
            .setPostedMode(False)
            .Visible = True
            .newVoucher()
            .txtRef.Text = ref
            .txtSpcode.Text = sp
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
        Assert.Contains("Voucher saved", TestDb.Messages)
    End Sub

    Private Sub Post()
        OnDialog(Function() F.frmPostVoucher, Sub() F.frmPostVoucher.Button2.PerformClick())
        F.frmVoucher.btnPost.PerformClick()
    End Sub

    <Fact>
    Public Sub AVoucherOverTwoPayablesPostsSignsAndReleasesInOrder()
        Supplier("SP14", "PB1401:1000:1", "PB1402:500:2")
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
            Post()
            Assert.Contains("Voucher posted", TestDb.Messages)
            Assert.Equal("ADMIN", Value("SELECT POSTED_CHECK_BY FROM VOUCHER WHERE REFERENCE_NO = 'CV1401'"))
            Assert.Equal("MANAGER", Value("SELECT POSTED_APPROVED_BY FROM VOUCHER WHERE REFERENCE_NO = 'CV1401'"))
            TestDb.Messages.Clear()
            .btnSave.PerformClick()
            Assert.Contains("Voucher already posted", TestDb.Messages)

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
            OnDialog(Function() F.frmReleaseVoucher, Sub()
                                                        F.frmReleaseVoucher.dt.Value = New Date(2031, 3, 20)
                                                        F.frmReleaseVoucher.Button2.PerformClick()
                                                    End Sub)
            .btnRelease.PerformClick()
            Assert.Equal("RELEASED", .txtStatus.Text)
            Assert.Equal(New Date(2031, 3, 20), CDate(Value("SELECT RELEASE_DATE FROM VOUCHER WHERE REFERENCE_NO = 'CV1401'")).Date)
            TestDb.Messages.Clear()
            .btnCancel.PerformClick()
            .btnReopen.PerformClick()
            Assert.Contains("Only a posted voucher not yet released can be cancelled", TestDb.Messages)
            Assert.Contains("Only a posted voucher not yet signed can be reopened", TestDb.Messages)
        End With
    End Sub

    <Fact>
    Public Sub ACancelledVoucherFreesItsPayablesAndAdjustments()
        Supplier("SP15", "PB1501:700:3")
        Exec("DELETE FROM VOUCHER WHERE REFERENCE_NO = 'CV1501'", "DELETE FROM VOUCHER_INVOICE WHERE VOUCHER_NO = 'CV1501'")
        SaveVoucher("CV1501", "SP15")
        Post()
        Dim dao As New VoucherDao
        Assert.Empty(dao.getPayableSearchList("SP15", "").Rows)
        With F.frmVoucher
            .setPostedMode(True)
            .loadVoucher("CV1501")
            OnDialog(Function() F.frmCancelVoucher, Sub()
                                                       F.frmCancelVoucher.cboReason.SelectedValue = "CR14"
                                                       F.frmCancelVoucher.txtRemarks.Text = "typo in amount"
                                                       F.frmCancelVoucher.Button2.PerformClick()
                                                   End Sub)
            .btnCancel.PerformClick()
            Assert.Contains("Voucher cancelled", TestDb.Messages)
            Assert.Equal("CANCELLED", .txtStatus.Text)
        End With
        Assert.Equal({"PB1501"}, Column(dao.getPayableSearchList("SP15", ""), "REFERENCE_NO"))
        Assert.Equal({"SASP15-1"}, Column(dao.getAdjustmentSearchList("SP15", ""), "RECORD_ID"))
        F.frmVoucherListCancel.Visible = True
        F.frmVoucherListCancel.loadList()
        Dim list As DataTable = F.frmVoucherListCancel.Data.DataSource
        Dim row = list.Rows.Cast(Of DataRow).First(Function(r) r("REFERENCE_NO").ToString = "CV1501")
        Assert.Equal("WRONG AMOUNT", row("CANCEL_REASON"))
        Assert.Equal("TYPO IN AMOUNT", row("CANCEL_REMARKS"))
    End Sub
End Class
