''' <summary>
''' Cash disbursements (ACCT001) with their GL lines, status steps and logs, against the stand-in.
''' </summary>
Public Class AccountingDisbursementTests
    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so TestDb.Init runs before every test body, and
    ''' frmMain is shown only when it is not already visible.
    ''' </summary>
    Public Sub New()
        TestDb.Init()
        If Not MyProject.Forms.frmMain.Visible Then MyProject.Forms.frmMain.Show()
    End Sub

    ''' <summary>
    ''' Each statement runs on its own through a fresh BaseDao, in the order given, so a DELETE
    ''' clears the rows its following INSERT recreates and the fixtures can be rerun without
    ''' duplicates.
    ''' </summary>
    Private Shared Sub Exec(ByVal ParamArray sqls() As String)
        For Each s As String In sqls
            Call New BaseDao().executeRawSql(s)
        Next
    End Sub

    ''' <summary>
    ''' Reads a raw query back as a DataTable, so the tests check what the screens actually wrote.
    ''' </summary>
    Private Shared Function Rows(ByVal sql As String) As DataTable
        Return New BaseDao().queryRawSql(sql)
    End Function

    ''' <summary>
    ''' A modal dialog blocks the click that opens it, so this polls every 50 ms on a WinForms
    ''' Timer, whose Tick still fires inside the dialog's message loop; the dialog is looked up on
    ''' each tick, the timer is stopped before act so act runs once, and it must be armed before the
    ''' click that opens the dialog.
    ''' </summary>
    Private Shared Sub OnDialog(ByVal dialog As Func(Of Form), ByVal act As Action)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If Not dialog().Visible Then Return
                               t.Stop()
                               act()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Resets every fixture the disbursement tests use: bank BK14 on account 1014, expense accounts
    ''' 5014 and 5015, bank BK14X with no account, cancel reason CR14, and any DB14 disbursement, GL
    ''' line or log left by an earlier run.
    ''' </summary>
    Private Shared Sub Accounts()
        Exec("DELETE FROM GL_CHART_ACCOUNT WHERE ID IN ('1014', '5014', '5015')",
             "INSERT INTO GL_CHART_ACCOUNT (ID, NAME, ACTIVE) VALUES ('1014', 'CASH IN BANK 14', 1)",
             "INSERT INTO GL_CHART_ACCOUNT (ID, NAME, ACTIVE) VALUES ('5014', 'RENT EXPENSE', 1)",
             "INSERT INTO GL_CHART_ACCOUNT (ID, NAME, ACTIVE) VALUES ('5015', 'POWER EXPENSE', 1)",
             "DELETE FROM BANK WHERE CODE IN ('BK14', 'BK14X')",
             "INSERT INTO BANK (CODE, NAME, ACCOUNT_ID, CUSTOMER_BANK) VALUES ('BK14', 'BANK FOURTEEN', '1014', 0)",
             "INSERT INTO BANK (CODE, NAME, CUSTOMER_BANK) VALUES ('BK14X', 'BANK WITHOUT ACCOUNT', 0)",
             "DELETE FROM VOUCHER_CANCEL_REASON WHERE CODE = 'CR14'",
             "INSERT INTO VOUCHER_CANCEL_REASON (CODE, DESCRIPTION) VALUES ('CR14', 'WRONG AMOUNT')",
             "DELETE FROM ACT_DISBURSEMENT WHERE REFERENCE LIKE 'DB14%'", "DELETE FROM GL_TRANSACTION WHERE HEADER_ID LIKE 'DB14%'",
             "DELETE FROM LOGS WHERE REFERENCE LIKE 'DB14%'")
    End Sub

    ''' <summary>Types a value into a grid cell as a user does: the cell opens, takes the text and is left.</summary>
    Friend Shared Sub Type(ByVal g As DataGridView, ByVal row As Integer, ByVal column As String, ByVal value As Object)
        ' Pending window messages are handled first, so the grid's state after the previous edit
        ' is settled before TypeIn works on the cell.
        Application.DoEvents()
        TypeIn(g, row, column, value)
    End Sub

    ''' <summary>As the list's New does: header, two expense lines typed into the grid, Save.</summary>
    Private Shared Sub Enter(ByVal ref As String, ByVal bank As String)
        ' actionNew opens frmAccDisbursement blank; the header is filled before the lines, and
        ' Save is clicked only after both lines are typed.
        Call New DisbursementAction().actionNew()
        With MyProject.Forms.frmAccDisbursement
            .txtRef.Text = ref
            .txtSpname.Text = "landlord"
            .cboBank.SelectedValue = bank
            .txtCheck.Text = "CHK" & ref
            .dtDate.Value = New Date(2031, 4, 5)
            ' Each line is account, payment, document number and note; the payments 1000 + 250
            ' give the 1250 the bank line must credit, and the second line's empty note is
            ' skipped, not typed.
            For Each line In {({"5014", "1000", "OR-1", "APRIL"}), ({"5015", "250", "OR-2", ""})}
                ' Rows.Count - 1 is the grid's blank entry row, so each line is typed into it and
                ' the next line lands on the blank row the grid shows after it.
                Dim row = .Data.Rows.Count - 1
                Type(.Data, row, "ACCT CODE", line(0))
                Type(.Data, row, "PAYMENT", line(1))
                Type(.Data, row, "DOC#", line(2))
                If line(3) <> "" Then Type(.Data, row, "NOTE", line(3))
            Next
            .btnSave.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' One string per grid row, account:description:payment, including the blank entry row, which
    ''' gives "::" because String.Join writes Nothing as an empty string.
    ''' </summary>
    Private Shared Function Shown(ByVal g As DataGridView) As IEnumerable(Of String)
        Return g.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(":", r.Cells("ACCT CODE").Value, r.Cells("DESCRIPTION").Value, r.Cells("PAYMENT").Value))
    End Function

    <Fact>
    Public Sub ADisbursementSavesWithItsLinesSignsReleasesAndLogsItsDeletion()
        Accounts()
        Enter("DB1401", "BK14")
        Assert.Equal({"Record saved"}, TestDb.Messages)
        Dim lines = Rows("SELECT SEQ_NUM, ACCOUNT_CODE, ACCOUNT_DESCRIPTION, DEBIT, DOC_NO, DOC_NOTE FROM GL_TRANSACTION WHERE HEADER_ID = 'DB1401' ORDER BY SEQ_NUM")
        ' SEQ_NUM 1 is the bank's account line (1014 from BK14), checked by code only; the others
        ' are the typed expense lines with the account description filled in, the debit without
        ' decimals and the empty note as an empty last field.
        Assert.Equal({"1014", "5014:RENT EXPENSE:1000:OR-1:APRIL", "5015:POWER EXPENSE:250:OR-2:"}, lines.Rows.Cast(Of DataRow).Select(Function(r) If(r("SEQ_NUM") = 1, r("ACCOUNT_CODE").ToString, String.Join(":", r("ACCOUNT_CODE"), r("ACCOUNT_DESCRIPTION"), CDec(r("DEBIT")).ToString("0"), r("DOC_NO"), r("DOC_NOTE")))))
        ' The bank line credits the sum of the debits, 1000 + 250 = 1250, so the entry balances.
        Assert.Equal(1250D, CDec(Rows("SELECT CREDIT FROM GL_TRANSACTION WHERE HEADER_ID = 'DB1401' AND SEQ_NUM = 1").Rows(0)(0)))
        ' The saved lines show, and a blank line takes the next one.
        Assert.Equal({"5014:RENT EXPENSE:1000", "5015:POWER EXPENSE:250", "::"}, Shown(MyProject.Forms.frmAccDisbursement.Data).Select(Function(l) l.Replace(".00", "")))
        Assert.Equal(1, Rows("SELECT * FROM LOGS WHERE REFERENCE = 'DB1401' AND MESSAGE = 'Added new disbursement (DB1401)'").Rows.Count)
        ' The list, detail and search procedures all see the saved disbursement: the list shows
        ' the 1250 total, the detail gives 3 rows (bank line plus two expense lines), and the
        ' upper-case fragment "LANDL" finds the payee typed as "landlord".
        Dim list = New BaseDao().querySP("ACCT001_LIST", New Dictionary(Of String, Object))
        Assert.Equal(1250D, CDec(list.Rows.Cast(Of DataRow).First(Function(r) r("REFERENCE").ToString = "DB1401")("AMOUNT")))
        Assert.Equal(3, New BaseDao().querySP("ACCT001_DETAIL", New Dictionary(Of String, Object) From {{"@param", "DB1401"}}).Rows.Count)
        Assert.Equal(1, New BaseDao().querySP("ACCT001_SEARCH", New Dictionary(Of String, Object) From {{"@param", "LANDL"}}).Rows.Count)

        ' New after a Save takes typed lines; a bank without an account title writes nothing.
        TestDb.Messages.Clear()
        Enter("DB1402", "BK14X")
        Assert.Equal({"Error saving. Unable to get bank account title"}, TestDb.Messages)
        Assert.Equal({"5014:RENT EXPENSE:1000", "5015:POWER EXPENSE:250", "::"}, Shown(MyProject.Forms.frmAccDisbursement.Data).Select(Function(l) l.Replace(".00", "")))
        ' The refused save leaves nothing behind: neither GL lines nor a header row exist for
        ' DB1402.
        Assert.Equal(0, Rows("SELECT * FROM GL_TRANSACTION WHERE HEADER_ID = 'DB1402'").Rows.Count)
        Assert.Equal(0, Rows("SELECT * FROM ACT_DISBURSEMENT WHERE REFERENCE = 'DB1402'").Rows.Count)

        ' One DisbursementAction then drives the status path: release refused while OPEN, signed,
        ' delete refused while signed, released, then reopened to OPEN and deleted.
        Dim action As New DisbursementAction
        action.actionView("DB1401")
        With MyProject.Forms.frmAccDisbursement
            ' The payable shows the 1250 total with a thousands separator and two decimals.
            Assert.Equal("1,250.00", .txtPayable.Text)
            TestDb.Messages.Clear()
            .btnRelease.PerformClick()
            Assert.Contains("Only a signed disbursement can be released", TestDb.Messages)
            ' Armed before btnSign because its dialog is modal and PerformClick returns only after
            ' it closes; pressing Button2 lets the signing go ahead, as the SIGNED status after it
            ' shows.
            OnDialog(Function() MyProject.Forms.frmDisbursementSignDialog, Sub() MyProject.Forms.frmDisbursementSignDialog.Button2.PerformClick())
            .btnSign.PerformClick()
            Assert.Equal("SIGNED", .txtStatus.Text)
            ' actionDelete returns False here because the disbursement is SIGNED; the same call
            ' returns True further down once it is OPEN again.
            Assert.False(action.actionDelete("DB1401"))
            OnDialog(Function() MyProject.Forms.frmDisbursementReleaseDialog, Sub() MyProject.Forms.frmDisbursementReleaseDialog.Button2.PerformClick())
            .btnRelease.PerformClick()
            Assert.Equal("RELEASED", .txtStatus.Text)
            Assert.Equal(1, New BaseDao().querySP("ACCT001_LIST_RELEASED", New Dictionary(Of String, Object)).Rows.Cast(Of DataRow).Count(Function(r) r("REFERENCE").ToString = "DB1401"))

            ' A clerk may neither release, cancel nor reopen.
            TestDb.SignIn("CLERK", "CLERK")
            TestDb.Messages.Clear()
            .btnReopen.PerformClick()
            .btnCancel.PerformClick()
            ' Each refused click adds its own "Access denied", and the status stays RELEASED until
            ' ADMIN signs back in and reopens it.
            Assert.Equal({"Access denied", "Access denied"}, TestDb.Messages)
            TestDb.SignIn("ADMIN", "ADMINISTRATOR")
            .btnReopen.PerformClick()
            Assert.Equal("OPEN", .txtStatus.Text)
        End With
        ' Deleting the OPEN disbursement removes its header row and writes a log under its
        ' reference.
        Assert.True(action.actionDelete("DB1401"))
        Assert.Equal(0, Rows("SELECT * FROM ACT_DISBURSEMENT WHERE REFERENCE = 'DB1401'").Rows.Count)
        Assert.Equal(1, Rows("SELECT * FROM LOGS WHERE REFERENCE = 'DB1401' AND MESSAGE = 'Delete disbursement (DB1401)'").Rows.Count)
    End Sub

    <Fact>
    Public Sub TheBatchUpdateSignsTheTickedDisbursementsAndCancelledOnesAreArchived()
        Accounts()
        ' Two OPEN disbursements with the same lines; only the first is ticked in the batch
        ' screen.
        Enter("DB1411", "BK14")
        Enter("DB1412", "BK14")
        With MyProject.Forms.frmAccDisbursementUpdate
            .Visible = True
            ' The reference range and status OPEN limit the search to the two entered here,
            ' returned in reference order.
            .txtFrom.Text = "DB1411"
            .txtTo.Text = "DB1419"
            .cboStatus.Text = "OPEN"
            .btnSearch.PerformClick()
            ' The grid is bound to a DataTable, so ticking SELECT on the table's first row is what
            ' the update works from, without going through the grid cells.
            Dim t As DataTable = .Data.DataSource
            Assert.Equal({"DB1411", "DB1412"}, t.Rows.Cast(Of DataRow).Select(Function(r) r("REFERENCE").ToString))
            t.Rows(0)("SELECT") = True
            .btnUpdate.PerformClick()
            ' Messages was not cleared after the two saves, so the check looks for the count among
            ' them rather than comparing the whole list.
            Assert.Contains("1 disbursement(s) signed", TestDb.Messages)
        End With
        Assert.Equal("SIGNED", Rows("SELECT STATUS FROM ACT_DISBURSEMENT WHERE REFERENCE = 'DB1411'").Rows(0)(0))
        Assert.Equal("OPEN", Rows("SELECT STATUS FROM ACT_DISBURSEMENT WHERE REFERENCE = 'DB1412'").Rows(0)(0))

        With MyProject.Forms.frmAccDisbursement
            ' DB1411 is now SIGNED; cancelling it needs reason CR14 chosen in the dialog before
            ' its Button2 confirms.
            .loadFromList("DB1411")
            OnDialog(Function() MyProject.Forms.frmCancelDisbursement, Sub()
                                                                          MyProject.Forms.frmCancelDisbursement.cboReason.SelectedValue = "CR14"
                                                                          MyProject.Forms.frmCancelDisbursement.Button2.PerformClick()
                                                                      End Sub)
            .btnCancel.PerformClick()
            Assert.Equal("CANCELLED", .txtStatus.Text)
            ' Deleting a cancelled disbursement keeps its row and sets ARCHIVED, as the queries
            ' below show, whereas the OPEN one in the first test lost its row.
            .btnDelete.PerformClick()
        End With
        Assert.Equal(True, Rows("SELECT ARCHIVED FROM ACT_DISBURSEMENT WHERE REFERENCE = 'DB1411'").Rows(0)(0))
        ' The reason picked in the dialog is stored by its code, not its description.
        Assert.Equal("CR14", Rows("SELECT CANCEL_REASON FROM ACT_DISBURSEMENT WHERE REFERENCE = 'DB1411'").Rows(0)(0))
    End Sub
End Class
