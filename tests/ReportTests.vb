Imports System.Text.RegularExpressions
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Reports: the coded viewer and its definitions, the launcher, the report list and item screens,
''' the log, the reprint rule and the dedicated report screens. The Crystal stand-in renders
''' nothing, so a report is read from the text its viewer shows (template and parameter values).
''' </summary>
Public Class ReportTests
    ''' <summary>
    ''' Raw-SQL helper, used for the seeding below and for reading LOGS in the transaction test.
    ''' </summary>
    Private ReadOnly dao As New BaseDao

    Public Sub New()
        TestDb.Init()
        MyProject.Forms.frmMain.Show()
        ' Lookups are inserted only when missing, so the per-test constructor runs leave a single
        ' row each. Earlier T4- report definitions and logs are deleted outright, along with the
        ' daily collection print logs the reprint test depends on.
        For Each sql As String In {
            "INSERT INTO AGENT (SMCODE, SMNAME) SELECT 'T4A', 'AGENT FOUR' WHERE NOT EXISTS (SELECT 1 FROM AGENT WHERE SMCODE = 'T4A')",
            "INSERT INTO CUSTOMER (CUSTCODE, CUSTNAME) SELECT 'T4C', 'CUSTOMER FOUR' WHERE NOT EXISTS (SELECT 1 FROM CUSTOMER WHERE CUSTCODE = 'T4C')",
            "INSERT INTO SUPPLIER (SPCODE, SPNAME) SELECT 'T4S', 'SUPPLIER FOUR' WHERE NOT EXISTS (SELECT 1 FROM SUPPLIER WHERE SPCODE = 'T4S')",
            "INSERT INTO PRODUCT (PCODE, PNAME) SELECT 'T4P', 'PRODUCT FOUR' WHERE NOT EXISTS (SELECT 1 FROM PRODUCT WHERE PCODE = 'T4P')",
            "INSERT INTO LOCATION (CODE, DESCRIPTION) SELECT 'T4W', 'WAREHOUSE FOUR' WHERE NOT EXISTS (SELECT 1 FROM LOCATION WHERE CODE = 'T4W')",
            "INSERT INTO GL_CHART_ACCOUNT (ID, NAME) SELECT 'T4G', 'CASH FOUR' WHERE NOT EXISTS (SELECT 1 FROM GL_CHART_ACCOUNT WHERE ID = 'T4G')",
            "DELETE FROM REPORT_PARAMETER WHERE REPORT_CODE LIKE 'T4-%'", "DELETE FROM REPORTS WHERE CODE LIKE 'T4-%'",
            "DELETE FROM LOGS WHERE REFERENCE LIKE 'T4-%' OR REFERENCE LIKE 'RR-PRNT-COLL-%'"}
            dao.executeRawSql(sql)
        Next
    End Sub

    Private Shared Function Form(name As String) As Form
        ' Returns the default instance of the named form through the MyForms property of that
        ' name. For an unknown name GetProperty gives Nothing and the call throws.
        Return GetType(MyProject.MyForms).GetProperty(name).GetValue(MyProject.Forms)
    End Function

    ''' <summary>Runs the action on a modal dialog once it shows, so the call that opens it returns.</summary>
    Private Shared Sub WhenShown(dialog As Func(Of Form), action As Action)
        ' A WinForms timer ticks on the UI thread, so it keeps running inside the modal dialog's
        ' message loop while the opening call is blocked.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' It polls every 50 ms until the dialog is visible. The timer stops
                               ' before the action, so the action runs only once.
                               If Not dialog().Visible Then Exit Sub
                               t.Stop()
                               action()
                           End Sub
        t.Start()
    End Sub

    Private Shared Function Shown(viewer As CrystalDecisions.Windows.Forms.CrystalReportViewer) As String
        Return viewer.ReportText
    End Function

    <Fact>
    Public Sub EveryCodeTheMenusOpenHasADefinition()
        ' Collects every literal code passed to setCode in the main window's source files. Only
        ' arguments made of word characters match, and Distinct drops codes used by more than one
        ' entry.
        Dim codes = IO.Directory.GetFiles(IO.Path.Combine(TestDb.RepoRoot(), "src"), "frmMain*.vb").
            SelectMany(Function(f) Regex.Matches(IO.File.ReadAllText(f), "setCode\(""(\w+)""\)").Cast(Of Match)).
            Select(Function(m) m.Groups(1).Value).Distinct().ToList()
        ' The menus open 18 distinct codes; adding or removing an entry changes this count.
        Assert.Equal(18, codes.Count)
        Dim reports As New ReportDao
        For Each code In codes
            Dim id = reports.getReportId(code)
            ' getReportId gives 0 for a code with no definition, as the definition test checks
            ' after its delete. So each code must be defined and have at least one parameter.
            Assert.True(id > 0, code)
            Assert.NotEmpty(reports.getReportParameters(id).Rows)
        Next
    End Sub

    <Fact>
    Public Sub ACodedReportFindsItsDefinitionAndPassesItsParameters()
        Dim v = MyProject.Forms.frmReportViewer
        ' setCode builds the inputs from the definition: two date pickers and one agent box for
        ' CNC002.
        v.setCode("CNC002")
        v.Visible = True
        v.BringToFront()
        Assert.Equal("Collection Projection Per Agent", v.Text)
        Dim dates = v.panel.Controls.OfType(Of DateTimePicker).ToList()
        Assert.Equal(2, dates.Count)
        ' The first date carries a time of day, yet the text below expects only its date.
        dates(0).Value = New Date(2026, 3, 1, 14, 30, 0)
        dates(1).Value = New Date(2026, 3, 31)
        Dim agents = v.panel.Controls.OfType(Of ComboBox).Single()
        ' Before a pick, the selected entry's Value is Agent. The agent is then chosen by its
        ' code-and-name key.
        Assert.Equal("Agent", DirectCast(agents.SelectedItem, DictionaryEntry).Value)
        agents.SelectedItem = agents.Items.Cast(Of DictionaryEntry).Single(Function(d) d.Key = "T4A - AGENT FOUR")
        v.Button2.PerformClick()
        Dim text = Shown(v.CR)
        Assert.Contains("Report: COLLECTION_PROJECTION_AGENT.rpt", text)
        ' CStr formats the date with the current culture, the same form the viewer text is
        ' expected to use.
        Assert.Contains("DATE1 = " & CStr(New Date(2026, 3, 1)), text)
        Assert.Contains("DATE2 = " & CStr(New Date(2026, 3, 31)), text)
        Assert.Contains("SMCODE = T4A", text)
        v.btnPrint.PerformClick()
        Assert.Equal(1, DirectCast(v.CR.ReportSource, ReportDocument).PrintCount)

        ' Another entry retargets the open window: new inputs, the old report gone.
        v.setCode("ACC003")
        Assert.Equal("Cash Disbursement Summary", v.Text)
        Assert.Equal("", Shown(v.CR))
        ' The spaces around the bank code are removed before it is passed.
        v.panel.Controls.OfType(Of TextBox).Single().Text = " BDO "
        v.Button2.PerformClick()
        Assert.Contains("Report: CASH_DISBURSEMENT_SUMMARY.rpt", Shown(v.CR))
        Assert.Contains("BANK_CODE = BDO", Shown(v.CR))

        ' The constructor deleted every T4- report, so this code has no definition. The message is
        ' raised, no inputs are built and Generate is disabled.
        v.setCode("T4-NONE")
        Assert.Contains("No report is defined for code T4-NONE", TestDb.Messages)
        Assert.Empty(v.panel.Controls)
        Assert.False(v.Button2.Enabled)
    End Sub

    <Fact>
    Public Sub TheLauncherAsksTheParametersAndShowsTheReport()
        Dim r = MyProject.Forms.Reports
        r.Visible = True
        r.BringToFront()
        ' Making ACC007's CODE cell current selects it as the report Button2 launches.
        r.Data.CurrentCell = r.Data.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("CODE").Value = "ACC007").Cells("CODE")
        Dim label As String = Nothing
        ' Registered before the click, because the parameter dialog is modal and Button2 returns
        ' only after it closes. The label is captured inside the dialog and asserted afterwards.
        WhenShown(Function() MyProject.Forms.ReportParameter,
                  Sub()
                      Dim p = MyProject.Forms.ReportParameter
                      label = p.lblReportName.Text
                      Dim supplier = p.panel.Controls.OfType(Of ComboBox).Single()
                      ' Here the supplier is picked by its Value, the bare code.
                      supplier.SelectedItem = supplier.Items.Cast(Of DictionaryEntry).Single(Function(d) d.Value = "T4S")
                      p.Generate.PerformClick()
                  End Sub)
        r.Button2.PerformClick()
        Assert.Equal("Supplier SOA", label)
        Dim text = Shown(r.CR)
        Assert.Contains("Report: SUPPLIER_SOA.rpt", text)
        Assert.Contains("SPCODE = T4S", text)
        ' The date is passed even though the test never sets it.
        Assert.Contains("DATE1 = ", text)
    End Sub

    <Fact>
    Public Sub AReportIsDefinedListedAndDeletedThroughItsScreens()
        ' frmReportItem closes itself after a delete. Under Mono a child whose MdiParent is first set
        ' in its Load takes the main window down when it closes, so the parent is set beforehand.
        Dim item = MyProject.Forms.frmReportItem
        item.MdiParent = MyProject.Forms.frmMain
        Dim list = MyProject.Forms.frmReportList
        list.Visible = True
        list.BringToFront()
        list.Button3.PerformClick()
        ' Button3 opens a blank definition with the code field editable.
        Assert.True(item.txtCode.Enabled)
        item.txtCode.Text = "T4-R1"
        item.txtLabel.Text = "Test Report"
        item.txtFileName.Text = "T4_REPORT"
        ' A parameter is typed into the first of the blank rows; the others are not saved.
        Dim t As DataTable = item.Data.DataSource
        ' The values are written straight into the bound table. The type is left out, so the save
        ' is refused.
        t.Rows(0)("PARAMETER_NAME") = "DATE1"
        t.Rows(0)("PARAMETER_LABEL") = "Date"
        item.Button1.PerformClick()
        Assert.Contains("Parameter type is required", TestDb.Messages)

        ' F1 on the TYPE cell opens the parameter type list; its pick goes into that row.
        item.Data.CurrentCell = item.Data("TYPE", 0)
        WhenShown(Function() MyProject.Forms.frmParameterTypeList,
                  Sub()
                      Dim types = MyProject.Forms.frmParameterTypeList
                      types.Data.CurrentCell = types.Data.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("TYPE").Value = "TYPE_DATE").Cells("TYPE")
                      types.Button3.PerformClick()
                  End Sub)
        Key(item.Data, Keys.F1)
        Assert.Equal("TYPE_DATE", item.Data("TYPE", 0).Value)
        ' The pick fills both the type name and the type's id column.
        Assert.Equal(3, CInt(item.Data("PARAMETER_TYPE_ID", 0).Value))
        item.Button1.PerformClick()
        Assert.Contains("Record save", TestDb.Messages)
        ' Once the definition is saved, the code field is locked.
        Assert.False(item.txtCode.Enabled)

        list.LoadList()
        Dim listed = list.Data.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("CODE").Value = "T4-R1")
        Assert.Equal("T4_REPORT", listed.Cells("REPORT_FILE_NAME").Value)
        Dim v = MyProject.Forms.frmReportViewer
        ' The viewer builds a single date input from the definition just saved.
        v.setCode("T4-R1")
        Assert.Equal("Test Report", v.Text)
        Assert.Single(v.panel.Controls.OfType(Of DateTimePicker))

        ' A second report with the same code is refused.
        list.Button3.PerformClick()
        ' The code is typed in lower case, so the duplicate check does not depend on case.
        item.txtCode.Text = "t4-r1"
        item.txtLabel.Text = "Again"
        item.txtFileName.Text = "T4_AGAIN"
        item.Button1.PerformClick()
        Assert.Contains("Report Code already used", TestDb.Messages)

        ' A report the program opens by code is kept; the new one is deleted.
        list.Data.CurrentCell = list.Data.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("CODE").Value = "CNC001").Cells("CODE")
        ' Button2 opens the selected report in frmReportItem. CNC001 is marked as a system report
        ' and refuses deletion.
        list.Button2.PerformClick()
        Assert.True(item.checkSystem.Checked)
        item.Button2.PerformClick()
        Assert.Contains("Can not delete system required reports", TestDb.Messages)
        list.Data.CurrentCell = list.Data.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("CODE").Value = "T4-R1").Cells("CODE")
        list.Button2.PerformClick()
        Assert.Equal("Test Report", item.txtLabel.Text)
        ' Deleting the new definition removes both its list row and its id.
        item.Button2.PerformClick()
        Assert.Contains("Record deleted", TestDb.Messages)
        Assert.DoesNotContain(list.Data.Rows.Cast(Of DataGridViewRow), Function(x) x.Cells("CODE").Value = "T4-R1")
        Assert.Equal(0, New ReportDao().getReportId("T4-R1"))
    End Sub

    <Fact>
    Public Sub LogsAreKeptInAndOutOfATransaction()
        Dim logs As New LogsDao
        Assert.False(logs.haveLogs("T4-REF1"))
        logs.addLog("TEST", "T4-REF1", "First")
        Assert.True(logs.haveLogs("T4-REF1"))
        ' Without a transaction the row is kept at once, stamped with the signed-in user, ADMIN
        ' here.
        Assert.Equal("ADMIN", dao.queryRawSql("SELECT USERID FROM LOGS WHERE REFERENCE = 'T4-REF1'").Rows(0)(0))

        ' The rollback runs first, while no T4-REF2 row exists. In the other order, the committed
        ' row would still be found after the rollback.
        For Each commit In {False, True}
            connection.OpenConn()
            Dim tran = connection.conn.BeginTransaction()
            ' The log is written on this connection and transaction, so it is kept or dropped with
            ' them.
            logs.addLog(connection.conn, tran, "TEST", "T4-REF2", "In a transaction")
            If commit Then tran.Commit() Else tran.Rollback()
            connection.conn.Close()
            Assert.Equal(commit, logs.haveLogs("T4-REF2"))
        Next
    End Sub

    <Fact>
    Public Sub TheDailyCollectionIsPrintedOnceUnlessTheUserMayReprint()
        Dim f = MyProject.Forms.frmRRCollectionDaily
        f.Visible = True
        f.BringToFront()
        f.Date1.Value = New Date(2026, 4, 6)
        f.Button2.PerformClick()
        Assert.Contains("Report: DAILY_RR_COLLECTION.rpt", Shown(f.CR))
        Assert.Contains("date1 = " & CStr(New Date(2026, 4, 6)), Shown(f.CR))
        Dim doc As ReportDocument = f.CR.ReportSource
        ' As CLERK the first print succeeds and writes a log whose reference carries the date as
        ' month, day and four-digit year. The second print is refused without printing.
        TestDb.SignIn("CLERK", "CLERK")
        Try
            f.btnPrint.PerformClick()
            Assert.Equal(1, doc.PrintCount)
            Assert.True(New LogsDao().haveLogs("RR-PRNT-COLL-04062026"))
            f.btnPrint.PerformClick()
            Assert.Contains("Daily collection remittance is already printed for the selected date.", TestDb.Messages)
            Assert.Equal(1, doc.PrintCount)
        Finally
            ' Signing back in as ADMIN happens even on failure, so later tests do not run as
            ' CLERK.
            TestDb.SignIn("ADMIN", "ADMINISTRATOR")
        End Try
        ' ADMIN may print again for the same date, and the count reaches 2.
        f.btnPrint.PerformClick()
        Assert.Equal(2, doc.PrintCount)
    End Sub

    <Fact>
    Public Sub AReportScreenChecksItsFilterAndPassesItsDates()
        Dim f = MyProject.Forms.frmSaleAgent
        f.Visible = True
        f.BringToFront()
        f.Date1.Value = New Date(2026, 5, 4)
        f.Date2.Value = New Date(2026, 5, 10)
        Assert.Contains("T4A", f.cboAgent.Items.Cast(Of String))
        ' An unknown agent code is refused and no report is shown. The code in lower case is then
        ' accepted and passed in upper case.
        f.cboAgent.Text = "T4X"
        f.Button2.PerformClick()
        Assert.Contains("Agent code not found", TestDb.Messages)
        Assert.Equal("", Shown(f.CR))
        f.cboAgent.Text = "t4a"
        f.Button2.PerformClick()
        Dim text = Shown(f.CR)
        Assert.Contains("Report: SALE_PER_AGENT.rpt", text)
        Assert.Contains("DATE1 = " & CStr(New Date(2026, 5, 4)), text)
        Assert.Contains("DATE2 = " & CStr(New Date(2026, 5, 10)), text)
        Assert.Contains("SMCODE = T4A", text)
        f.btnPrint.PerformClick()
        Assert.Equal(1, DirectCast(f.CR.ReportSource, ReportDocument).PrintCount)
    End Sub

    <Fact>
    Public Sub AMonthIsPassedAsItsFirstAndLastDayAndAChoicePicksTheTemplate()
        Dim m = MyProject.Forms.frmMonthlySale
        m.Visible = True
        m.BringToFront()
        ' Any day selects its month: the mid-month date is passed as the first and last day. The
        ' last day is the 29th because this February falls in a leap year.
        m.Date1.Value = New Date(2028, 2, 15)
        m.Button2.PerformClick()
        Assert.Contains("DATE1 = " & CStr(New Date(2028, 2, 1)), Shown(m.CR))
        Assert.Contains("DATE2 = " & CStr(New Date(2028, 2, 29)), Shown(m.CR))

        Dim s = MyProject.Forms.frmstatementprint
        s.Visible = True
        s.BringToFront()
        ' r2 selects the letter template and r1 the plain statement; the customer code is passed
        ' with either.
        s.r2.Checked = True
        s.txtCustomer.Text = "T4C"
        s.Button2.PerformClick()
        Assert.Contains("Report: STATEMENT_OF_ACCOUNT_LETTER.rpt", Shown(s.CR))
        Assert.Contains("CUSTCODE = T4C", Shown(s.CR))
        s.r1.Checked = True
        s.Button2.PerformClick()
        Assert.Contains("Report: STATEMENT_OF_ACCOUNT.rpt", Shown(s.CR))

        Dim i = MyProject.Forms.frmInventoryReportSMRY
        i.Visible = True
        i.BringToFront()
        ' Two stock types, each with its own summary template.
        Assert.Equal({"GOOD", "BAD"}, i.cboType.Items.Cast(Of String).ToArray())
        i.cboType.Text = "BAD"
        i.Button2.PerformClick()
        Assert.Contains("Report: INVENTORY_BAD_SUMMARY.rpt", Shown(i.CR))
        i.cboType.Text = "GOOD"
        i.Button2.PerformClick()
        Assert.Contains("Report: INVENTORY_GOOD_SUMMARY.rpt", Shown(i.CR))
    End Sub

    ''' <summary>A screen of each kind of period and filter generates its own template with them.</summary>
    <Theory>
    <InlineData("frmGLPrint", "GENERAL_LEDGER")>
    <InlineData("frmAcountAgingPrint", "ACCOUNT_AGING")>
    <InlineData("frmDailySale", "DAILY_SALE")>
    <InlineData("frmRRSmry", "RR_SUMMARY")>
    <InlineData("frmSaleCompany", "SALE_PER_COMPANY")>
    <InlineData("frmStockTransferPerWarehouse", "STOCK_TRANSFER_PER_WAREHOUSE")>
    <InlineData("frmStockTransferPerSKU", "STOCK_TRANSFER_PER_SKU")>
    <InlineData("frmDebitMemoDetails", "DEBIT_MEMO_DETAILS")>
    Public Sub EachReportScreenGeneratesItsTemplate(name As String, template As String)
        ' Seeded codes, keyed by filter control name. SingleOrDefault throws if a screen's pnlTop
        ' holds two of these controls.
        Dim codes As New Dictionary(Of String, String) From {
            {"cboAgent", "T4A"}, {"txtCustomer", "T4C"}, {"cboSupplier", "T4S"}, {"cboCompany", "01"},
            {"cboProduct", "T4P"}, {"cboLocation", "T4W"}, {"cboAccount", "T4G"}}
        Dim f = Form(name)
        f.Visible = True
        f.BringToFront()
        Dim top = f.Controls("pnlTop")
        ' A screen without any of these controls is generated with dates only.
        Dim filter = top.Controls.Cast(Of Control).SingleOrDefault(Function(c) codes.ContainsKey(c.Name))
        If filter IsNot Nothing Then filter.Text = codes(filter.Name)
        DirectCast(top.Controls("Button2"), Button).PerformClick()
        ' The viewer control is found by name and handed to Shown.
        Dim text = Shown(f.Controls("CR"))
        Assert.Contains("Report: " & template & ".rpt", text)
        Assert.Contains("DATE1 = ", text)
        ' The filter's value must appear as some parameter's value, because the parameter name
        ' differs from screen to screen.
        If filter IsNot Nothing Then Assert.Contains(" = " & codes(filter.Name), text)
    End Sub
End Class
