Imports System.Data.SqlClient

''' <summary>
''' System administration: rights and roles, settings, reference numbers, fix data, import and
''' export, bulk delete, driven through the screens as the Tree4 nodes open them.
''' </summary>
Public Class AdminTests
    ''' <summary>
    ''' TestDb.Init runs before any screen opens. The main window is shown only when it is not
    ''' already visible, so later test instances reuse the one already on screen.
    ''' </summary>
    Public Sub New()
        TestDb.Init()
        ' The screens are MDI children of the main window, which must be shown for them to be.
        If Not MyProject.Forms.frmMain.Visible Then MyProject.Forms.frmMain.Show()
        TestDb.Init()
    End Sub

    Private Shared Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Using c As SqlConnection = connection.getOpenConnection()
            Dim cmd As New SqlCommand(sql, c)
            For i As Integer = 0 To values.Length - 1
                ' AddWithValue takes the SQL type from the .NET type of each value, so dates and
                ' decimals passed in keep those types.
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim dt As New DataTable
            ' Fill runs the command even when it returns no result set, so INSERT and DELETE
            ' statements also work through here and yield an empty table.
            Call New SqlDataAdapter(cmd).Fill(dt)
            Return dt
        End Using
    End Function

    Private Shared Sub Exec(ByVal sql As String, ByVal ParamArray values() As Object)
        ' Exec throws away the table, which is empty for statements that return no rows.
        Query(sql, values)
    End Sub

    Private Shared Function Count(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        ' Reads the first column of the first row, so the SQL must return a single scalar such as
        ' COUNT(*).
        Return CInt(Query(sql, values).Rows(0)(0))
    End Function

    Private Shared Function RowOf(ByVal grid As DataGridView, ByVal column As String, ByVal value As String) As DataGridViewRow
        ' Compares the cell's text, so numeric keys are matched as strings, such as "1" for IDNO.
        ' First throws when no row matches, which fails the test at that point.
        Return grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(column).Value.ToString = value)
    End Function

    Private Shared Sub Pick(ByVal grid As DataGridView, ByVal column As String, ByVal value As String)
        ' Making a cell current moves the grid's selection to that row, as a user's click would.
        grid.CurrentCell = RowOf(grid, column, value).Cells(column)
    End Sub

    ''' <summary>A click, once the message box before it has given the screen back.</summary>
    Private Shared Sub Press(ByVal button As Button)
        ' Lets queued window messages run first, such as those left by a message box that just
        ' closed, so the button is reachable again.
        Application.DoEvents()
        ' CanSelect is false for a hidden or disabled button; the button's name becomes the
        ' failure text.
        Assert.True(button.CanSelect, button.Name)
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Puts a screen away. Hidden, not closed: Mono still delivers paint messages queued for a
    ''' closed screen, and the error they raise would end the application.
    ''' </summary>
    Private Shared Sub Shut(ByVal screen As Form)
        screen.Hide()
    End Sub

    Private Shared Sub Answered(ByVal text As String)
        ' Passes when any recorded message starts with the text. On failure, the output shows
        ' every recorded message joined by " | ". Clearing afterwards means the next check only
        ' sees messages raised after this one.
        Assert.True(TestDb.Messages.Any(Function(m) m.StartsWith(text)), text & " <> " & String.Join(" | ", TestDb.Messages))
        TestDb.Messages.Clear()
    End Sub

    ''' <summary>Sales invoice with its items (TOT_PRICE, AMT_DISC pairs), loading line and receivable.</summary>
    Private Shared Sub AddInvoice(ByVal invoice As String, ByVal day As Date, ByVal posted As String, ByVal ParamArray items() As Decimal)
        ' Removes rows from earlier runs in all four tables, so the same invoice number can be
        ' inserted again without clashing.
        For Each table As String In {"SI_HEAD", "SI_ITEM", "LS_HEAD", "ACC_MASTER_INVOICE"}
            Exec("DELETE FROM " & table & " WHERE INVOICE = @p0", invoice)
        Next
        Exec("INSERT INTO SI_HEAD (INVOICE, CUSTCODE, SMCODE, TERM, INVDATE, POSTED, LOADED) VALUES (@p0, 'C1', 'A1', 'COD', @p1, @p2, '1')", invoice, day, posted)
        For i As Integer = 0 To items.Length - 1 Step 2
            Exec("INSERT INTO SI_ITEM (INVOICE, NUM, PCODE, PNAME, [CASE], PCS, TOT_PRICE, AMT_DISC) VALUES (@p0, @p1, @p2, 'ITEM', 1, 2, @p3, @p4)", invoice, i, "P" & i, items(i), items(i + 1))
        Next
        ' The loading line is always posted ('1') and numbered "LS-" plus the invoice, whatever
        ' the invoice's own posted flag is.
        Exec("INSERT INTO LS_HEAD (LSNO, INVOICE, LOADDATE, INVDATE, POSTED) VALUES (CONCAT('LS-', @p0), @p0, @p1, @p1, '1')", invoice, day)
        ' The receivable starts at zero net sale and zero balance; the fix-data test relies on
        ' totals being recomputed from the items.
        Exec("INSERT INTO ACC_MASTER_INVOICE (INVOICE, INVDATE, NETSALE, BALANCE) VALUES (@p0, @p1, 0, 0)", invoice, day)
    End Sub

    <Fact>
    Public Sub RightTakenFromGroupRefusesNodeScreenAndGivenOpensIt()
        TestDb.SignIn("CLERK", "CLERK")
        ' Before the grant, the signed-in CLERK fails the LIST check on object 10001.
        Assert.False(Access(UserId, "10001", "LIST"))

        TestDb.SignIn("ADMIN", "ADMINISTRATOR")
        Dim objects = MyProject.Forms.frmObjectView
        objects.Show()
        Pick(objects.Data, "OBJECT_CODE", "10001")
        ' ADMIN already holds LIST on 10001, which is why ADMIN can grant it here.
        Assert.True(RowOf(objects.DataRight, "GROUPNO", "ADMIN").Cells("LIST").Value)
        ' The grid cell is edited directly; Button2 then saves every group's rights for the picked
        ' object.
        RowOf(objects.DataRight, "GROUPNO", "CLERK").Cells("LIST").Value = True
        Press(objects.Button2)
        Answered("Rights saved")

        ' The "User" node's own check, then its screen.
        TestDb.SignIn("CLERK", "CLERK")
        ' After the save, CLERK passes the same check that failed at the start.
        Assert.True(Access(UserId, "10001", "LIST"))
        Dim users = MyProject.Forms.frmUserView
        users.Show()
        Assert.Equal("CLERK", RowOf(users.Data, "USERID", "CLERK").Cells("GROUPNO").Value)
        Pick(users.Data, "USERID", "ADMIN")
        ' Picking ADMIN reloads the company and menu grids for that user; the name and the count
        ' of eight rows are what the test database holds for ADMIN.
        Assert.Equal("MAIN COMPANY", users.DataCompany.Rows(0).Cells("NAME").Value)
        Assert.Equal(8, users.DataMenu.Rows.Count)
        Shut(users)

        Dim menus = MyProject.Forms.frmMainMenu
        menus.Show()
        Assert.Equal("System Administrator", RowOf(menus.Data, "IDNO", "1").Cells("DESCRIPTION").Value)
        Shut(menus)

        ' Revoking restores the starting rights, so other tests see CLERK without LIST on 10001
        ' again.
        RowOf(objects.DataRight, "GROUPNO", "CLERK").Cells("LIST").Value = False
        Press(objects.Button2)
        Answered("Rights saved")
        Shut(objects)
        Assert.False(Access(UserId, "10001", "LIST"))
    End Sub

    <Fact>
    Public Sub GroupRoleSavedIsHeldAndRemovedIsRefused()
        Dim groups = MyProject.Forms.frmGroupview
        groups.Show()
        Pick(groups.Data, "GROUPNO", "CLERK")
        RowOf(groups.DataRole, "ID", "INVT_ADJUST").Cells("HAVE ACCESS").Value = True
        Press(groups.Button2)
        Answered("Group roles saved")
        TestDb.SignIn("CLERK", "CLERK")
        ' Only INVT_ADJUST was granted, so canAdjustInvoice turns on while canDeleteRemittance
        ' stays off.
        Assert.True(New UserDao().canAdjustInvoice())
        Assert.False(New UserDao().canDeleteRemittance())

        ' No new sign-in follows this revoke, yet canAdjustInvoice turns false, so the role is
        ' read when the check is called, not when the user signs in.
        RowOf(groups.DataRole, "ID", "INVT_ADJUST").Cells("HAVE ACCESS").Value = False
        Press(groups.Button2)
        Answered("Group roles saved")
        Shut(groups)
        Assert.False(New UserDao().canAdjustInvoice())
    End Sub

    <Fact>
    Public Sub ServerAndClientSettingsSurviveReload()
        Dim setup = MyProject.Forms.frmSystemSetup
        setup.Show()
        ' The Finally block writes back the default settings whether the assertions pass or not,
        ' so later tests start from them.
        Try
            ' A path of only spaces counts as missing.
            setup.txtUpdateLocation.Text = " "
            Press(setup.Button2)
            Answered("Update location is required")
            setup.checkServerAutoUpdate.Checked = False
            setup.checkClientAutoUpdate.Checked = True
            setup.txtUpdateLocation.Text = "\\UPDATES\SYVANEX"
            Press(setup.Button2)
            Answered("Automatic update settings saved")

            setup.General.SelectedTab = setup.TabPage2
            ' A decimal value is refused; the whole number 5 is then accepted.
            setup.txtInvCount.Text = "2.5"
            Press(setup.Button3)
            Answered("Invoice count needs to be a whole number")
            setup.txtInvCount.Text = "5"
            ' Ticks the COD term in the list; the Finally block removes the term-exclusion group
            ' afterwards.
            setup.checkListTerms.SetItemChecked(setup.checkListTerms.Items.IndexOf("COD"), True)
            Press(setup.Button3)
            Answered("Customer blocking setting saved")

            setup.General.SelectedTab = setup.TabPage3
            setup.checkNegInvt.Checked = True
            Press(setup.Button4)
            Answered("Inventory setting saved")
            setup.General.SelectedTab = setup.TabLoadingSummary
            setup.CHECKBOX_DELIVERY_DATE.Checked = True
            Press(setup.BTN_APPLY_LS)
            Answered("Loading Summary date set to next day")
            Shut(setup)

            ' A new instance is created rather than the default form, so every control is loaded
            ' again from the saved settings.
            setup = New frmSystemSetup()
            setup.Show()
            Assert.Equal("\\UPDATES\SYVANEX", setup.txtUpdateLocation.Text)
            Assert.True(setup.checkClientAutoUpdate.Checked)
            Assert.False(setup.checkServerAutoUpdate.Checked)
            Assert.Equal("5", setup.txtInvCount.Text)
            Assert.True(setup.checkListTerms.GetItemChecked(setup.checkListTerms.Items.IndexOf("COD")))
            Assert.True(setup.checkNegInvt.Checked)
            Assert.True(setup.CHECKBOX_DELIVERY_DATE.Checked)
            ' Reloading the settings raises no messages.
            Assert.Empty(TestDb.Messages)
        Finally
            Shut(setup)
            Dim dao As New SetupDao
            dao.updateSetup(SetupDao.KEY_CUSTOMER_BLOCK_INVOICE_COUNT, "INVOICE", "UNPAID INV CNT", "UNPAID INV CNT", True, SetupDao.KEY_CUSTOMER_BLOCK_INVOICE_COUNT, "3")
            dao.updateSetup(SetupDao.KEY_NEGATIVE_INVENTORY, "INVT", "Allow Negative Inventory", "Allow Negative Inventory", True, SetupDao.KEY_NEGATIVE_INVENTORY, "FALSE")
            dao.updateSetup(SetupDao.KEY_DELIVERY_DATE, "LS", "NEXT DAY", "Next day delivery", True, SetupDao.KEY_DELIVERY_DATE, "FALSE")
            dao.deleteGroup(SetupDao.KEY_TERM_EXCLUDE)
        End Try
    End Sub

    <Fact>
    Public Sub NextReferenceComesFromServerAndIsCachedLocally()
        ' Deletes the local SQLite cache row for ID 1020, so the first call has to get the number
        ' from the server.
        Dim manager As New SqliteManager()
        manager.openConnection()
        manager.executeNonQuery("DELETE FROM REFERENCE WHERE ID = 1020")
        manager.closeConnection()

        ' The number is PREFIX followed by NEXT_NO from the server row. For example, prefix DP
        ' with NEXT_NO 7 gives DP7.
        Dim first As String = ReferenceUtil.getReferenceNumber(1020, "DEPOSIT", "REFERENCE")
        Dim series As DataRow = Query("SELECT PREFIX, NEXT_NO FROM REFERENCENO WHERE IDNO = '1020'").Rows(0)
        Assert.Equal(series("PREFIX") & series("NEXT_NO"), first)
        ' Unused, so the cached number comes back without asking the server.
        Assert.Equal(first, ReferenceUtil.getReferenceNumber(1020, "DEPOSIT", "REFERENCE"))
        ' The second call leaves the server's NEXT_NO unchanged, which shows it was answered from
        ' the cache.
        Assert.Equal(series("NEXT_NO"), Query("SELECT NEXT_NO FROM REFERENCENO WHERE IDNO = '1020'").Rows(0)(0))

        Dim screen = MyProject.Forms.frmSetup
        screen.Show()
        Assert.Equal(first, RowOf(screen.DataLocal, "ID", "1020").Cells("REFERENCE").Value)
        ' Raises the series by 100 on the server grid. For example, NEXT_NO 7 is saved as 107.
        RowOf(screen.Data, "IDNO", "1020").Cells("NEXT_NO").Value = series("NEXT_NO") + 100
        Press(screen.Button2)
        Answered("Reference numbers saved")
        Shut(screen)

        ' Writing the cached number into DEPOSIT marks it as used, so the next call goes back to
        ' the server. The expected result is one past the saved value; with 7 saved as 107, that
        ' gives DP108.
        Exec("INSERT INTO DEPOSIT (REFERENCE) VALUES (@p0)", first)
        Try
            Assert.Equal(series("PREFIX") & (series("NEXT_NO") + 101), ReferenceUtil.getReferenceNumber(1020, "DEPOSIT", "REFERENCE"))
        Finally
            ' The deposit row is removed even when the assertion fails.
            Exec("DELETE FROM DEPOSIT WHERE REFERENCE = @p0", first)
        End Try
    End Sub

    Private Shared Function ExportDay(ByVal day As Date) As String
        ' A new folder named by a GUID keeps each export apart from files left by earlier runs.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "syvanex-export-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim export = MyProject.Forms.frmExportData
        export.Show()
        export.txtPath.Text = folder
        export.Date1.Value = day
        export.Date2.Value = day
        Press(export.Button1)
        Answered("Export complete.")
        Shut(export)
        ' The file name is SALES, then the start and end dates as MMddyy separated by a space. For
        ' a single day, both six-digit parts are the same.
        Return IO.Path.Combine(folder, "SALES" & Format(day, "MMddyy") & " " & Format(day, "MMddyy") & ".xml")
    End Function

    <Fact>
    Public Sub ExportWritesTheDaysPostedSalesLinesInTheImportColumnOrder()
        Dim day As New Date(2031, 3, 15)
        ' EXP-3 is not posted ("0"), so it must stay out of the export.
        AddInvoice("EXP-1", day, "1", 100D, 5D, 60D, 0D)
        AddInvoice("EXP-2", day, "1", 30D, 0D)
        AddInvoice("EXP-3", day, "0", 10D, 0D)
        Dim export = MyProject.Forms.frmExportData
        export.Show()
        export.txtPath.Text = IO.Path.GetTempPath()
        ' A day with no invoices gives "No record found" and no file.
        export.Date1.Value = day.AddDays(1)
        export.Date2.Value = day.AddDays(1)
        Press(export.Button1)
        Answered("No record found")

        Dim sales As New DataSet
        sales.ReadXml(ExportDay(day))
        Dim rows = sales.Tables("sales").Rows.Cast(Of DataRow)
        ' Only the posted invoices' lines appear, in order. CDbl turns stored decimals such as
        ' 100.00 into "100" for the comparison.
        Assert.Equal({"EXP-1/P0/100/5", "EXP-1/P2/60/0", "EXP-2/P0/30/0"}, rows.Select(Function(r) r("INVOICE") & "/" & r("PCODE") & "/" & CDbl(r("TOT_PRICE")) & "/" & CDbl(r("AMT_DISC"))).ToArray())
        ' The column names must match EXPORT_SALES_TEMP in the same order, compared in upper case.
        Assert.Equal(Query("SELECT * FROM EXPORT_SALES_TEMP").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName.ToUpper),
                     sales.Tables("sales").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName.ToUpper))
    End Sub

    <Fact>
    Public Sub ImportOfExportedSalesCarriesItsRowsAndDeleteByDateRemovesThem()
        Dim day As New Date(2031, 3, 18)
        AddInvoice("IMP-1", day, "1", 100D, 5D, 60D, 0D)
        AddInvoice("IMP-2", day, "1", 30D, 0D)
        Dim file As String = ExportDay(day)
        Exec("DELETE FROM EXPORT_SALES WHERE INVOICE LIKE 'IMP-%'")
        ' A stale OLD line for IMP-2 already exists. The expected rows leave it out, so an import
        ' replaces the lines of an invoice that is already present.
        Exec("INSERT INTO EXPORT_SALES (INVOICE, PCODE, INVDATE) VALUES ('IMP-2', 'OLD', @p0)", day)

        Dim import = MyProject.Forms.frmImportData
        import.Show()
        import.txtPath.Text = file
        Press(import.Button1)
        Answered("Record Imported")
        Dim rows As DataTable = Query("SELECT INVOICE, PCODE, TOT_PRICE FROM EXPORT_SALES WHERE INVOICE LIKE 'IMP-%' ORDER BY INVOICE, PCODE")
        Assert.Equal({"IMP-1/P0/100", "IMP-1/P2/60", "IMP-2/P0/30"}, rows.Rows.Cast(Of DataRow).Select(Function(r) r("INVOICE") & "/" & r("PCODE") & "/" & CDbl(r("TOT_PRICE"))).ToArray())

        ' The designer hides the delete group; shown here to run its job.
        import.GroupBox2.Visible = True
        import.Date1.Value = day
        import.Date2.Value = day
        ' The date range covers only the import day, and every IMP- row goes.
        Press(import.Button4)
        Answered("Record Deleted")
        Shut(import)
        Assert.Equal(0, Count("SELECT COUNT(*) FROM EXPORT_SALES WHERE INVOICE LIKE 'IMP-%'"))
    End Sub

    <Fact>
    Public Sub CustomersImportedFromTabFileOnceAndExported()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "syvanex-cust-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Exec("DELETE FROM CUSTOMER WHERE CUSTCODE LIKE 'CIMP%'")
        Dim file As String = IO.Path.Combine(folder, "in.txt")
        ' Each line holds 15 tab-separated fields. The second line leaves optional fields blank
        ' and has "x" in the last field, yet it still imports; CIMP1's last field, 10000, becomes
        ' its CREDITLINE.
        IO.File.WriteAllLines(file, {
            String.Join(vbTab, {"CIMP1", "FIRST STORE", "AC1", "MAIN ST", "", "0917", "A1", "CH1", "S1", "COD", "5", "0", "0", "0", "10000"}),
            String.Join(vbTab, {"CIMP2", "SECOND STORE", "AC2", "SIDE ST", "", "", "A1", "CH1", "S1", "COD", "", "", "", "", "x"})})
        Dim import = MyProject.Forms.frmImportData
        import.Show()
        ' The designer hides the customer group; shown here to run its job.
        import.GroupBox3.Visible = True
        import.txtPath2.Text = file
        Press(import.Button5)
        ' The second press reads the same file again. A count of two afterwards shows that
        ' customers already present are not added twice.
        Press(import.Button5)
        Shut(import)
        Assert.Equal(2, Count("SELECT COUNT(*) FROM CUSTOMER WHERE CUSTCODE LIKE 'CIMP%'"))
        Assert.Equal(10000D, CDec(Query("SELECT CREDITLINE FROM CUSTOMER WHERE CUSTCODE = 'CIMP1'").Rows(0)(0)))

        Dim export = MyProject.Forms.frmExportData
        export.Show()
        export.txtPath.Text = folder
        Press(export.Button4)
        Answered("Text file Created")
        Shut(export)
        ' The export writes Customer.txt into the folder, with code, name and the third field
        ' first and separated by tabs.
        Assert.Contains(IO.File.ReadAllLines(IO.Path.Combine(folder, "Customer.txt")), Function(l) l.StartsWith("CIMP2" & vbTab & "SECOND STORE" & vbTab & "AC2"))
    End Sub

    <Fact>
    Public Sub BulkDeleteRemovesOnlyTheListedInvoices()
        Dim day As New Date(2031, 5, 2)
        AddInvoice("BD-1", day, "1", 10D, 0D)
        AddInvoice("BD-2", day, "1", 10D, 0D)
        AddInvoice("BD-3", day, "1", 10D, 0D)
        Dim file As String = IO.Path.GetTempFileName()
        ' The first line has an extra tab field. The second is lower case with a trailing space.
        ' Both invoices still go, so only the first field counts, and neither case nor the
        ' trailing space stops a match.
        IO.File.WriteAllLines(file, {"BD-1" & vbTab & "ignored", "bd-2 "})
        Dim bulk = MyProject.Forms.frmBulkDelete
        bulk.Show()
        bulk.txtPath.Text = file
        Press(bulk.Button1)
        Answered("Invoice deleted!")
        Shut(bulk)
        ' Every table loses BD-1 and BD-2 but keeps its one row for BD-3.
        For Each table As String In {"SI_HEAD", "SI_ITEM", "LS_HEAD", "ACC_MASTER_INVOICE"}
            Assert.Equal(0, Count("SELECT COUNT(*) FROM " & table & " WHERE INVOICE IN ('BD-1', 'BD-2')"))
            Assert.Equal(1, Count("SELECT COUNT(*) FROM " & table & " WHERE INVOICE = 'BD-3'"))
        Next
    End Sub

    <Fact>
    Public Sub FixDataRecomputesSaleTotalsOfTheDates()
        Dim day As New Date(2031, 4, 20)
        ' The items give TOTSALES 100 + 50 = 150, DISCSALE 10 + 0 = 10 and NETSALE 150 − 10 = 140.
        AddInvoice("FX-1", day, "1", 100D, 10D, 50D, 0D)
        Dim fix = MyProject.Forms.frmFixData
        fix.Show()
        ' A range that ends before the invoice day finds nothing; widening it to the day finds
        ' FX-1.
        fix.Date1.Value = day.AddDays(-10)
        fix.Date2.Value = day.AddDays(-9)
        Press(fix.Button2)
        Answered("No invoice found")
        fix.Date2.Value = day
        Press(fix.Button2)
        Answered("Sales fix!")
        ' The fix grid's columns are named in lower case.
        Assert.Equal(140D, CDec(RowOf(fix.Data, "invoice", "FX-1").Cells("netsale").Value))
        Shut(fix)
        Dim head As DataRow = Query("SELECT TOTSALES, DISCSALE, NETSALE FROM SI_HEAD WHERE INVOICE = 'FX-1'").Rows(0)
        Assert.Equal({150D, 10D, 140D}, {CDec(head(0)), CDec(head(1)), CDec(head(2))})
    End Sub

    <Fact>
    Public Sub FlatFileShowsTheCmFlatTemplateForTheDates()
        Dim flat = MyProject.Forms.frmDMFlatfile
        flat.Show()
        Press(flat.Button2)
        ' The report text must name the CM_FLAT template and carry a DATE1 value.
        Assert.Contains("Report: CM_FLAT.rpt", flat.CR.ReportText)
        Assert.Contains("DATE1 = ", flat.CR.ReportText)
        Shut(flat)
    End Sub
End Class
