Imports System.Reflection

''' <summary>
''' Credit and collection: collection summaries, remittances, credit and debit memos, adjustment
''' types and modes of payment, driven through the program's own screens and actions.
''' </summary>
Public Class CollectionTests
    ''' <summary>
    ''' One BaseDao serves every helper of a test instance.
    ''' </summary>
    Private ReadOnly dao As New BaseDao

    Public Sub New()
        TestDb.Init()
        MyProject.Forms.frmMain.Show()
        ' The master rows are inserted only when missing, so building the class for each test
        ' never duplicates them. Then every T5- document row is deleted so each test starts
        ' without leftovers. The type T5DED is added before the adjustment T5D that names it.
        For Each sql As String In {
            "INSERT INTO AGENT (SMCODE, SMNAME) SELECT 'T5A', 'AGENT ONE' WHERE NOT EXISTS (SELECT 1 FROM AGENT WHERE SMCODE = 'T5A')",
            "INSERT INTO CUSTOMER (CUSTCODE, CUSTNAME) SELECT 'T5C', 'CUSTOMER ONE' WHERE NOT EXISTS (SELECT 1 FROM CUSTOMER WHERE CUSTCODE = 'T5C')",
            "INSERT INTO ADJ_TYPE (ADJTYPENO, DESCRIPT) SELECT 'T5DED', 'DEDUCTION' WHERE NOT EXISTS (SELECT 1 FROM ADJ_TYPE WHERE ADJTYPENO = 'T5DED')",
            "INSERT INTO ADJ (ADJNO, DESCRIPT, ADJTYPENO) SELECT 'T5D', 'PROMPT PAYMENT', 'T5DED' WHERE NOT EXISTS (SELECT 1 FROM ADJ WHERE ADJNO = 'T5D')",
            "DELETE FROM CS WHERE CSNO LIKE 'T5-%'", "DELETE FROM RR WHERE RRNO LIKE 'T5-%'",
            "DELETE FROM INVOICE_ADJ WHERE INVADJNO LIKE 'T5-%'", "DELETE FROM PAYMENT_MODE WHERE MPNO LIKE 'T5-%'"}
            dao.executeRawSql(sql)
        Next
    End Sub

    Private Function Receivable(invoice As String, column As String) As Decimal
        ' The column name is joined into the SELECT, and the single value read is converted to
        ' Decimal.
        Return CDec(Value("SELECT " & column & " FROM ACC_MASTER_INVOICE WHERE INVOICE = '" & invoice & "'"))
    End Function

    Private Sub Invoice(no As String, amount As Integer)
        ' Recreates the receivable with BALANCE equal to NETSALE and every collection column at 0,
        ' so the asserts see only the posting's effect. {1} fills both NETSALE and BALANCE.
        dao.executeRawSql("DELETE FROM ACC_MASTER_INVOICE WHERE INVOICE = '" & no & "'")
        dao.executeRawSql(String.Format("INSERT INTO ACC_MASTER_INVOICE (INVOICE, CUSTCODE, NETSALE, BALANCE, CASHCOLLECTION, CHECKCOLLECTION, ADJUSTMENT, DEDUCTION) " &
                                        "VALUES ('{0}', 'T5C', {1}, {1}, 0, 0, 0, 0)", no, amount))
    End Sub

    Private Sub Remittance(no As String, days As Integer, posted As String)
        ' RRDATE is today plus days, so -1 means yesterday (DATEADD and GETDATE are SQL Server
        ' functions). Each remittance is one line of 100 for T5-I9. No delete is needed first,
        ' because the constructor already cleared the T5- remittances.
        dao.executeRawSql(String.Format("INSERT INTO RR (RRNO, RRDATE, SMCODE, NUM, INVOICE, AMOUNT, POSTINGL) " &
                                        "VALUES ('{0}', DATEADD(day, {1}, GETDATE()), 'T5A', 1, 'T5-I9', 100, '{2}')", no, days, posted))
    End Sub

    ''' <summary>Picks an adjustment code in frmAdjSearch opened in the given mode.</summary>
    Private Shared Sub PickAdjustment(mode As String, code As String)
        ' The mode is set before Show. Callers pass CS, RR or ADJ to match the screen the pick
        ' returns to.
        Dim s = MyProject.Forms.frmAdjSearch
        s.txtmode.Text = mode
        s.Show()
        ' The row must match ADJNO exactly. First throws if the code is not in the grid.
        Dim row = s.Data.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("ADJNO").Value.ToString = code)
        s.Data.CurrentCell = row.Cells("ADJNO")
        s.Button1.PerformClick()
    End Sub

    Private Shared Function Rows(grid As DataGridView) As Integer
        ' Counts the grid's rows without the new-entry placeholder row.
        Return grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
    End Function

    <Fact>
    Public Sub ACollectionSummaryPostsAgainstItsInvoices()
        Invoice("T5-I1", 1000)
        Invoice("T5-I2", 500)
        Dim f = MyProject.Forms.frmCollection
        f.Visible = True
        f.txtNo.Text = "T5-CS1"
        Key(f.txtNo, Keys.Enter)
        f.txtSMCode.Text = "T5A"
        ' The invoice is typed in lower case, yet the posting later lands on T5-I1.
        TypeLine(f.dataCS, "INVOICE", "t5-i1", "CASH", 300, "CHECK_AMOUNT", 200)
        TypeLine(f.dataCS, "INVOICE", "T5-I2", "CASH", 400, "ADJUSTMENT", 50)
        ' LoadInvoice works on the current cell's row. Row 0 is filled with the customer name and
        ' the 1000 balance.
        f.dataCS.CurrentCell = f.dataCS("INVOICE", 0)
        f.LoadInvoice()
        Assert.Equal("CUSTOMER ONE", f.dataCS("CUSTNAME", 0).Value)
        Assert.Equal(1000D, CDec(f.dataCS("BALANCE", 0).Value))
        ' The search fills DESCRIPT and ADJTYPENO of the row holding the current cell, which is
        ' row 1.
        f.dataCS.CurrentCell = f.dataCS("ADJNO", 1)
        PickAdjustment("CS", "T5D")
        Assert.Equal("PROMPT PAYMENT", f.dataCS("DESCRIPT", 1).Value)
        Assert.Equal("T5DED", f.dataCS("ADJTYPENO", 1).Value)
        f.Button2.PerformClick()
        Assert.Contains("Collection summary saved", TestDb.Messages)
        ' After saving, the number box is disabled, so the saved summary's number cannot be
        ' changed.
        Assert.False(f.txtNo.Enabled)

        Dim dialog = MyProject.Forms.frmCSPost
        dialog.Show()
        dialog.RPostPrint.Checked = True
        dialog.Button1.PerformClick()
        Assert.Contains("Collection summary posted", TestDb.Messages)
        ' T5-I1: 1000 - 300 cash - 200 check = 500. T5-I2: 500 - 400 cash - 50 adjustment = 50,
        ' and the 50 lands in DEDUCTION, the column for an adjustment of type T5DED.
        Assert.Equal(500D, Receivable("T5-I1", "BALANCE"))
        Assert.Equal(200D, Receivable("T5-I1", "CHECKCOLLECTION"))
        Assert.Equal(50D, Receivable("T5-I2", "BALANCE"))
        Assert.Equal(50D, Receivable("T5-I2", "DEDUCTION"))
        Assert.Equal(400D, Receivable("T5-I2", "CASHCOLLECTION"))
        ' Posting clears the entry screen's number.
        Assert.Equal("", f.txtNo.Text)
        Dim report = MyProject.Forms.frmCSReport.CRcs.ReportText
        Assert.Contains("CS.rpt", report)
        Assert.Contains("T5-CS1", report)

        ' The posted summary: listed in FrmPostedCS, opened in frmcsposted, closed to the entry screen.
        Dim list = MyProject.Forms.FrmPostedCS
        list.Visible = True
        list.LoadCS()
        ' The find text filters the list down to the one summary.
        list.txtFind.Text = "T5-CS1"
        Assert.Equal(1, Rows(list.data))
        list.data.CurrentCell = list.data("CSNO", 0)
        ' Button1 opens the selected summary in frmCSPosted, with both lines, and the agent box
        ' contains the agent's name.
        list.Button1.PerformClick()
        Dim posted = MyProject.Forms.frmCSPosted
        Assert.Equal(2, Rows(posted.dataCS))
        Assert.Contains("AGENT ONE", posted.txtSMCode.Text)
        ' Typing the posted number back into the entry screen is refused.
        f.txtNo.Text = "T5-CS1"
        Key(f.txtNo, Keys.Enter)
        Assert.Contains("Collection summary # T5-CS1 is already posted", TestDb.Messages)
    End Sub

    <Fact>
    Public Sub ACollectionSummaryRefusesWhatItCannotSave()
        Invoice("T5-I1", 1000)
        Dim f = MyProject.Forms.frmCollection
        f.Visible = True
        ' Saving with the number left blank is refused first.
        f.Button1.PerformClick()
        f.Button2.PerformClick()
        Assert.Contains("CS no is required", TestDb.Messages)
        f.txtNo.Text = "T5-CS2"
        f.txtSMCode.Text = "T5A"
        TypeLine(f.dataCS, "INVOICE", "NO-SUCH", "CASH", 10)
        f.dataCS.CurrentCell = f.dataCS("INVOICE", 0)
        ' An unknown invoice is reported and its cell is cleared.
        f.LoadInvoice()
        Assert.Contains("Invoice not found", TestDb.Messages)
        Assert.Equal("", f.dataCS("INVOICE", 0).Value)
        ' The bad code is put back so the save runs its own check over every invoice line.
        f.dataCS("INVOICE", 0).Value = "NO-SUCH"
        f.Button2.PerformClick()
        Assert.Contains("Unable to save, invalid invoice found", TestDb.Messages)
        f.dataCS("ADJNO", 0).Value = "NOPE"
        f.dataCS.CurrentCell = f.dataCS("ADJNO", 0)
        ' An unknown adjustment code is reported as soon as it is looked up.
        f.LoadAdjDescript()
        Assert.Contains("Adjustment code not found", TestDb.Messages)
        f.PostINV()
        Assert.Contains("No record found to post, save first", TestDb.Messages)
        ' None of these refusals stored anything under T5-CS2.
        Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM CS WHERE CSNO = 'T5-CS2'")))
    End Sub

    <Fact>
    Public Sub ARemittanceIsSavedPostedAndReopened()
        Invoice("T5-I3", 2000)
        Dim action As New RemittanceAction
        ' actionNew shows frmRR with the grid disabled. Entering a number with Enter enables it.
        action.actionNew()
        Dim f = MyProject.Forms.frmRR
        Assert.True(f.Visible)
        Assert.False(f.data.Enabled)
        f.txtNo.Text = "T5-RR1"
        Key(f.txtNo, Keys.Enter)
        Assert.True(f.data.Enabled)
        f.txtSMCode.Text = "T5A"
        TypeLine(f.data, "INVOICE", "T5-I3", "MPNO", "CASH", "AMOUNT", 700)
        ' A check line carries its number, bank and date. The cash line leaves the bank empty, as
        ' the NULL check below shows.
        TypeLine(f.data, "INVOICE", "T5-I3", "MPNO", "CHECK", "CHECKNO", "CHK-1", "BANK_CODE", "BNK", "CHECKDATE", Today, "AMOUNT", 800)
        f.data.CurrentCell = f.data("INVOICE", 1)
        ' LoadInvoice on row 1 makes frmRRAdj show that row's invoice. The 25 adjustment added
        ' through it becomes a third line.
        f.LoadInvoice()
        Dim adj = MyProject.Forms.frmRRAdj
        adj.Show()
        Assert.Equal("T5-I3", adj.txtInvoice.Text)
        PickAdjustment("RR", "T5D")
        Assert.Equal("T5D", adj.txtAdjno.Text)
        adj.txtAmount.Text = "25"
        adj.Button1.PerformClick()
        f.Button2.PerformClick()
        Assert.Contains("Remittance saved", TestDb.Messages)
        Assert.Equal(3, Lines(f.data))
        Dim listed = dao.querySP("REMIT001_LIST").Select("RRNO = 'T5-RR1'")
        ' Listed total: 700 cash + 800 check + 25 adjustment = 1525.
        Assert.Equal(1525D, CDec(listed(0)("AMOUNT")))
        Assert.Equal("CUSTOMER ONE", dao.querySP("REMIT001_DETAIL", New Dictionary(Of String, Object) From {{"@param", "T5-RR1"}}).Rows(1)("CUSTNAME"))
        Assert.Equal(1, CInt(Value("SELECT COUNT(*) FROM RR WHERE RRNO = 'T5-RR1' AND BANK_CODE IS NULL AND MPNO = 'CASH'")))

        ' Button4 removes the current line, the 700 cash line. That leaves 800 + 25 = 825 over 2
        ' lines.
        f.data.CurrentCell = f.data("AMOUNT", 0)
        f.Button4.PerformClick()
        Assert.Equal(2, Lines(f.data))
        Assert.Equal(825D, CDec(Value("SELECT SUM(AMOUNT) FROM RR WHERE RRNO = 'T5-RR1'")))
        f.Button3.PerformClick()
        Assert.Contains("Remittance posted", TestDb.Messages)
        ' Posting marks both remaining lines with POSTINGL '1'.
        Assert.Equal(2, CInt(Value("SELECT COUNT(*) FROM RR WHERE RRNO = 'T5-RR1' AND POSTINGL = '1'")))
        Assert.Equal(1, dao.querySP("REMIT001_LIST_POSTED").Select("RRNO = 'T5-RR1'").Length)

        ' actionView opens a posted remittance in frmRRPosted, with the total shown as "825.00".
        action.actionView("T5-RR1")
        Dim posted = MyProject.Forms.frmRRPosted
        Assert.Equal(2, Rows(posted.data))
        Assert.Equal("825.00", posted.txtTotal.Text)
        posted.Button1.PerformClick()
        Assert.Contains("Remittance reopened", TestDb.Messages)
        ' Reopening takes the posted flag off every line.
        Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM RR WHERE RRNO = 'T5-RR1' AND POSTINGL = '1'")))
        ' Once reopened, the same actionView opens frmRR for editing, so the screen chosen follows
        ' the posting state.
        action.actionView("T5-RR1")
        Assert.True(f.data.Enabled)
        Assert.Equal(2, Lines(f.data))
    End Sub

    <Fact>
    Public Sub PostingAndReopeningARemittanceNeedTheirRoles()
        ' Both remittances are dated today: T5-RR2 is open and T5-RR3 is posted.
        Remittance("T5-RR2", 0, "0")
        Remittance("T5-RR3", 0, "1")
        TestDb.SignIn("CLERK", "CLERK")
        Dim f = MyProject.Forms.frmRR
        f.Visible = True
        f.txtNo.Text = "T5-RR2"
        Key(f.txtNo, Keys.Enter)
        f.Button3.PerformClick()
        Dim posted = MyProject.Forms.frmRRPosted
        posted.Visible = True
        posted.txtNo.Text = "T5-RR3"
        Key(posted.txtNo, Keys.Enter)
        posted.Button1.PerformClick()
        ' These are exactly two messages, one for posting and one for reopening. Only T5-RR3 is
        ' still posted.
        Assert.Equal({"Access denied", "Access denied"}, TestDb.Messages)
        Assert.Equal(1, CInt(Value("SELECT COUNT(*) FROM RR WHERE RRNO IN ('T5-RR2', 'T5-RR3') AND POSTINGL = '1'")))
    End Sub

    <Fact>
    Public Sub DeletingARemittanceFollowsItsDateRightsAndPosting()
        ' T5-RR4 is yesterday's and open, T5-RR5 is today's and posted, and T5-RR6 is today's and
        ' open.
        Remittance("T5-RR4", -1, "0")
        Remittance("T5-RR5", 0, "1")
        Remittance("T5-RR6", 0, "0")
        Dim action As New RemittanceAction
        TestDb.SignIn("CLERK", "CLERK")
        Assert.False(action.actionDelete("T5-RR4"))
        Assert.False(action.actionDelete("T5-RR6"))
        ' For CLERK the other-date rule is reported for T5-RR4 instead of the right check. T5-RR6,
        ' dated today, reaches the right check and is denied.
        Assert.Equal({"Deletion of Remittance on different date is not allowed", "Access denied"}, TestDb.Messages)
        TestDb.SignIn("ADMIN", "ADMINISTRATOR")
        ' The list is cleared so the full comparison below holds only ADMIN's messages.
        TestDb.Messages.Clear()
        Assert.False(action.actionDelete("T5-RR5"))
        Assert.False(action.actionDelete("T5-NONE"))
        ' A negative answer to the prompt keeps T5-RR6.
        TestDb.Confirm = False
        Assert.False(action.actionDelete("T5-RR6"))
        TestDb.Confirm = True
        ' ADMIN may delete T5-RR4 even though it is dated yesterday. The posted and missing
        ' numbers are refused without a prompt.
        Assert.True(action.actionDelete("T5-RR4"))
        Assert.Equal({"Unable to delete, remittance # T5-RR5 is already posted", "Unable to find record for remittance number T5-NONE",
                      "Are you sure to delete Remittance # : T5-RR6?", "Are you sure to delete Remittance # : T5-RR4?", "Remittance entry deleted."}, TestDb.Messages)
        ' Only T5-RR4 is gone, leaving T5-RR5 and T5-RR6.
        Assert.Equal(2, CInt(Value("SELECT COUNT(*) FROM RR WHERE RRNO IN ('T5-RR4', 'T5-RR5', 'T5-RR6')")))
    End Sub

    <Fact>
    Public Sub CreditAndDebitMemosChangeTheInvoiceBalance()
        Invoice("T5-I4", 1000)
        Dim f = MyProject.Forms.frmInvAdj
        ' The type is set before actionNew so the screen works as a credit memo.
        f.txtType.Text = "CREDIT"
        Dim action As New InvoiceAdjustmentsAction
        action.actionNew()
        f.txtNo.Text = "T5-CM1"
        Key(f.txtNo, Keys.Enter)
        f.txtDocNo.Text = "CM-77"
        f.txtInvoice.Text = "t5-i4"
        ' The invoice is typed in lower case, and Enter fills the customer name.
        Key(f.txtInvoice, Keys.Enter)
        Assert.Equal("CUSTOMER ONE", f.txtCustName.Text)
        TypeLine(f.datainvadj, "ADJNO", "", "AMOUNT", 120)
        f.datainvadj.CurrentCell = f.datainvadj("ADJNO", 0)
        PickAdjustment("ADJ", "T5D")
        Assert.Equal("PROMPT PAYMENT", f.datainvadj("DESCRIPT", 0).Value)
        f.Button2.PerformClick()
        Assert.Contains("Adjustments saved", TestDb.Messages)
        Assert.Equal(120D, CDec(dao.querySP("INV_ADJ_1_LIST").Select("INVADJNO = 'T5-CM1'")(0)("AMOUNT")))
        ' Button4 prints the memo and Button3 posts it.
        f.Button4.PerformClick()
        Assert.Contains("T5-CM1", MyProject.Forms.frmInvoiceAdjPrint.CRadj.ReportText)
        f.Button3.PerformClick()
        ' Credit memo: 1000 - 120 = 880, and ADJUSTMENT becomes 120.
        Assert.Equal(880D, Receivable("T5-I4", "BALANCE"))
        Assert.Equal(120D, Receivable("T5-I4", "ADJUSTMENT"))

        ' The open form is reused for a debit memo without actionNew.
        f.txtType.Text = "DEBIT"
        f.txtNo.Text = "T5-DM1"
        f.txtInvoice.Text = "T5-I4"
        TypeLine(f.datainvadj, "ADJNO", "T5D", "AMOUNT", 30)
        f.Button2.PerformClick()
        f.Button3.PerformClick()
        ' The debit adds to the balance and subtracts from ADJUSTMENT: 880 + 30 = 910 and 120 - 30
        ' = 90.
        Assert.Equal(910D, Receivable("T5-I4", "BALANCE"))
        Assert.Equal(90D, Receivable("T5-I4", "ADJUSTMENT"))
        Assert.Equal(1, dao.querySP("INV_ADJ_2_LIST_POSTED").Select("INVADJNO = 'T5-DM1'").Length)

        ' A posted memo opens read only and can't be deleted.
        action.actionView("T5-CM1")
        ' actionView opens a posted memo in frmADJPosted with its own type and invoice.
        Dim posted = MyProject.Forms.frmADJPosted
        Assert.Equal("CREDIT", posted.txtType.Text)
        Assert.Equal("T5-I4", posted.txtInvoice.Text)
        Assert.Equal(1, Rows(posted.datainvadj))
        posted.Button2.PerformClick()
        Assert.Contains("ADJ.rpt", MyProject.Forms.frmAdjPrint.CRadj.ReportText)
        ' Another memo printed on the open report screen shows only its own number.
        action.actionView("T5-DM1")
        posted.Button2.PerformClick()
        ' The report text is split into lines and only those starting INVADJNO are kept. Exactly
        ' one, for T5-DM1, must remain, so T5-CM1's number does not carry over.
        Assert.Equal({"INVADJNO = T5-DM1"}, MyProject.Forms.frmAdjPrint.CRadj.ReportText.Split({Environment.NewLine}, StringSplitOptions.None).Where(Function(l) l.StartsWith("INVADJNO")))
        ' A posted memo cannot be deleted.
        Assert.False(action.actionDelete("T5-CM1"))
        Assert.Contains("Unable to delete, Adjustments # T5-CM1 is already posted", TestDb.Messages)
    End Sub

    <Fact>
    Public Sub PostedMemosAreBrowsedFromTheirDocumentScreen()
        Invoice("T5-I5", 100)
        ' A posted debit memo of 15 is inserted directly, without going through the entry screen.
        dao.executeRawSql("INSERT INTO INVOICE_ADJ (INVADJNO, NUM, ADJDATE, ADJ_TYPE, INVOICE, CUSTCODE, CUSTNAME, ADJNO, AMOUNT, POSTINGL) " &
                          "VALUES ('T5-DM2', 1, GETDATE(), 'DEBIT', 'T5-I5', 'T5C', 'CUSTOMER ONE', 'T5D', 15, '1')")
        Dim posted = MyProject.Forms.frmADJPosted
        posted.txtType.Text = "DEBIT"
        posted.Visible = True
        ' With no number, LoadADJ shows no lines.
        posted.txtNo.Text = ""
        posted.LoadADJ()
        Assert.Equal(0, Rows(posted.datainvadj))
        ' Button1 opens the browse list. Button3 sends the row found back into frmADJPosted with
        ' its lines and customer.
        posted.Button1.PerformClick()
        Dim view = MyProject.Forms.frmADJpostedView
        view.LoadADJ()
        view.txtFind.Text = "T5-DM2"
        view.dataADJ.CurrentCell = view.dataADJ("INVADJNO", 0)
        view.Button3.PerformClick()
        Assert.Equal("T5-DM2", posted.txtNo.Text)
        Assert.Equal(1, Rows(posted.datainvadj))
        Assert.Equal("CUSTOMER ONE", posted.txtCustName.Text)
    End Sub

    <Fact>
    Public Sub AMemoRefusesWhatItCannotSaveAndAnUnpostedOneIsDeleted()
        Invoice("T5-I6", 100)
        Dim f = MyProject.Forms.frmInvAdj
        f.txtType.Text = "CREDIT"
        f.Visible = True
        f.Button1.PerformClick()
        f.txtNo.Text = "T5-CM2"
        f.txtInvoice.Text = "NO-SUCH"
        ' Saving against an unknown invoice is refused first. Later, with a valid invoice, a bad
        ' adjustment code is refused. Each refusal gives exactly one message.
        f.Button2.PerformClick()
        f.txtInvoice.Text = "T5-I6"
        TypeLine(f.datainvadj, "ADJNO", "T5D", "AMOUNT", 5)
        f.datainvadj("ADJNO", 0).Value = "NOPE"
        f.Button2.PerformClick()
        Assert.Equal({"Invoice not found", "Unable to save, invalid adjustment code found"}, TestDb.Messages)
        f.datainvadj("ADJNO", 0).Value = "T5D"
        f.Button2.PerformClick()
        Dim action As New InvoiceAdjustmentsAction
        ' An unposted memo is deleted. A second delete of it cannot find the record.
        Assert.True(action.actionDelete("T5-CM2"))
        Assert.False(action.actionDelete("T5-CM2"))
        Assert.Contains("Unable to find record for Adjustments number T5-CM2", TestDb.Messages)
        ' Neither saving nor deleting an unposted memo changes the invoice balance.
        Assert.Equal(100D, Receivable("T5-I6", "BALANCE"))
    End Sub

    <Fact>
    Public Sub ModesOfPaymentAreAddedChangedAndDeleted()
        Dim view = MyProject.Forms.frmMPview
        view.Visible = True
        view.Button1.PerformClick()
        Dim entry = MyProject.Forms.frmMP
        Assert.True(entry.txtNO.Enabled)
        ' The code and description are typed in lower case and saved as T5-GC and GCASH.
        entry.txtNO.Text = "t5-gc"
        entry.txtDescript.Text = "gcash"
        entry.Button1.PerformClick()
        Assert.Contains("Mode of payment saved", TestDb.Messages)
        view.LoadMP()
        Dim row = view.dataMP.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("MPNO").Value.ToString = "T5-GC")
        view.dataMP.CurrentCell = row.Cells("MPNO")
        ' Button3 opens the selected mode for editing. The code box is disabled and the creating
        ' user is shown.
        view.Button3.PerformClick()
        entry = MyProject.Forms.frmMP
        Assert.False(entry.txtNO.Enabled)
        Assert.Equal("GCASH", entry.txtDescript.Text)
        Assert.Equal("ADMIN", entry.txtCuserID.Text)
        entry.txtDescript.Text = "e-wallet"
        entry.Button1.PerformClick()
        ' The changed description is also saved in upper case.
        Assert.Equal("E-WALLET", Value("SELECT DESCRIPT FROM PAYMENT_MODE WHERE MPNO = 'T5-GC'"))
        view.Button1.PerformClick()
        MyProject.Forms.frmMP.txtNO.Text = "T5-GC"
        MyProject.Forms.frmMP.txtDescript.Text = "again"
        ' A new entry with a code already in use is refused.
        MyProject.Forms.frmMP.Button1.PerformClick()
        Assert.Contains("Mode of payment code already is used", TestDb.Messages)

        TestDb.SignIn("CLERK", "CLERK")
        view.LoadMP()
        view.dataMP.CurrentCell = view.dataMP.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("MPNO").Value.ToString = "T5-GC").Cells("MPNO")
        ' CLERK's delete leaves the row in place. ADMIN's delete then uses the same selected row,
        ' since the grid is not reloaded between the two.
        view.Button2.PerformClick()
        Assert.Equal(1, CInt(Value("SELECT COUNT(*) FROM PAYMENT_MODE WHERE MPNO = 'T5-GC'")))
        TestDb.SignIn("ADMIN", "ADMINISTRATOR")
        view.Button2.PerformClick()
        Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM PAYMENT_MODE WHERE MPNO = 'T5-GC'")))
    End Sub

    <Fact>
    Public Sub AdjustmentTypesAreListed()
        Dim f = MyProject.Forms.frmAdjType
        f.Visible = True
        ' The type inserted by the constructor shows up in the grid when the screen opens.
        Assert.Contains(f.datatype.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells("ADJTYPENO").Value.ToString = "T5DED")
    End Sub
End Class
