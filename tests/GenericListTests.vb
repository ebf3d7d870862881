''' <summary>
''' The generic list screens as ViewFactory builds them (New GenericListView, MdiParent = frmMain,
''' setDelegate) and the entry forms as the list drives them (New, View, Delete).
''' </summary>
Public Class GenericListTests
    ''' <summary>
    ''' The tests fill in and read frmMain and the entry forms through these default instances, so
    ''' the asserts only hold if the list buttons open those same instances.
    ''' </summary>
    Private ReadOnly Property Forms As SyvaNex.My.MyProject.MyForms
        Get
            Return SyvaNex.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Each test starts with no window open inside frmMain.</summary>
    Public Sub New()
        ' ToList copies the MDI children first, because closing a form removes it from
        ' Application.OpenForms while the collection is still being enumerated.
        For Each child As Form In Application.OpenForms.Cast(Of Form).Where(Function(c) c.IsMdiChild).ToList()
            child.Close()
        Next
        ' Lets the pending close messages run, so the next test starts with those windows actually
        ' gone.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' frmMain is shown before the list is created, so it can take the list as an MDI child;
    ''' setDelegate hands over the list definition and its id before the window becomes visible and
    ''' reads anything.
    ''' </summary>
    Private Function OpenList(ByVal list As ICrudList, ByVal id As String) As GenericListView
        Forms.frmMain.Show()
        Application.DoEvents()
        Dim v As New GenericListView()
        v.MdiParent = Forms.frmMain
        v.setDelegate(list, id)
        v.Visible = True
        v.BringToFront()
        Return v
    End Function

    ''' <summary>
    ''' The user comes back to the list from another window: it is activated and reads its table
    ''' again. Returns the keys of this class's rows (all start with T7), as other tests share the tables.
    ''' </summary>
    Private Function Keys(ByVal v As GenericListView, ByVal column As String) As List(Of String)
        ' Under Mono a BringToFront makes a window active without raising Activated, so the list is
        ' activated, the other window, then the list again, as a user clicking between them.
        Dim other As Form = v.MdiParent.MdiChildren.FirstOrDefault(Function(c) c IsNot v AndAlso c.Visible)
        If other IsNot Nothing Then
            v.Activate()
            other.Activate()
        End If
        v.Activate()
        ' Processes the activation before the grid is read, so the rows reflect the table as it is
        ' now.
        Application.DoEvents()
        ' Values are read in grid order, so callers can assert the list's sort order; a cell
        ' holding Nothing in that column would fail on ToString.
        Return v.grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(column).Value.ToString).Where(Function(k) k.StartsWith("T7")).ToList()
    End Function

    Private Sub SelectRow(ByVal v As GenericListView, ByVal column As String, ByVal key As String)
        ' Called only for its side effect: the list is activated and reads its table again before
        ' the row is looked up.
        Keys(v, column)
        ' First throws if no row holds the key, so a missing record fails the test here.
        Dim row As DataGridViewRow = v.grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(column).Value.ToString = key)
        ' Setting CurrentCell makes this the row that the list's View (Button2) and archive/delete
        ' (Button5) act on in these tests.
        v.grid.CurrentCell = row.Cells(0)
    End Sub

    Private Function Query(ByVal sql As String) As DataTable
        ' Query and Exec go straight to the database through BaseDao, past the screens, to seed
        ' rows and to check what the screens stored.
        Return New BaseDao().queryRawSql(sql)
    End Function

    Private Sub Exec(ByVal sql As String)
        Dim dao As New BaseDao
        dao.executeRawSql(sql)
    End Sub

    <Fact>
    Public Sub ChartAccountIsAddedViewedChangedArchivedAndDeletedThroughTheList()
        TestDb.Init()
        ' The type and class rows give the combo boxes the values T7T and T7K to select below.
        Exec("INSERT INTO GL_CHART_ACCOUNT_TYPE (ID, NAME) VALUES ('T7T', 'Asset')")
        Exec("INSERT INTO GL_CHART_ACCOUNT_CLASS (ID, NAME) VALUES ('T7K', 'Current')")
        Dim list As GenericListView = OpenList(New ChartAccountList, "CHART_ACCOUNT")
        Assert.Equal("Chart of Accounts", list.Text)
        Dim f As frmChartAccount = Forms.frmChartAccount
        ' Each array holds ID, name and sort index. T7-1002 gets index 1 and T7-1001 gets index 2,
        ' which is why T7-1002 comes first in the Keys assert below.
        For Each a In {New String() {"T7-1001", "Cash on hand", "2"}, New String() {"T7-1002", "Petty cash", "1"}}
            ' Button4 on the list brings up the empty entry form, and Button1 on that form saves
            ' it.
            list.Button4.PerformClick()
            f.txtno.Text = a(0)
            f.txtName.Text = a(1)
            f.cboType.SelectedValue = "T7T"
            f.cboClass.SelectedValue = "T7K"
            f.txtSort.Text = a(2)
            f.checkActive.Checked = True
            f.Button1.PerformClick()
        Next
        Assert.Contains("Chart of Account T7-1001 saved.", TestDb.Messages)
        ' After the save, the form shows the creating user in its audit box.
        Assert.Equal("ADMIN", f.txtCreateUserID.Text)
        ' Ordered by SORT_INDEX, which the list does not show.
        Assert.Equal({"T7-1002", "T7-1001"}, Keys(list, "ID"))

        SelectRow(list, "ID", "T7-1001")
        list.Button2.PerformClick()
        ' Viewing loads the record into the same form instance: the combos show the type and class
        ' names, not their IDs, and the ID box is disabled so an existing record's key cannot be
        ' edited.
        Assert.Equal("Cash on hand", f.txtName.Text)
        Assert.Equal("Asset", f.cboType.Text)
        Assert.Equal("Current", f.cboClass.Text)
        Assert.False(f.txtno.Enabled)

        f.txtName.Text = "Cash in bank"
        f.Button1.PerformClick()
        ' After an update, the form fills in the updating user.
        Assert.Equal("ADMIN", f.txtUpdateuserID.Text)
        SelectRow(list, "ID", "T7-1001")
        ' Reads the NAME cell of the selected row, so the list shows the new name once it is
        ' activated again.
        Assert.Equal("Cash in bank", list.grid("NAME", list.grid.CurrentRow.Index).Value)

        TestDb.Messages.Clear()
        list.Button5.PerformClick()
        ' The confirmation text is recorded before the result message.
        Assert.Equal({"Are you sure to archive Chart of Account # : T7-1001?", "Chart of Account T7-1001 archived."}, TestDb.Messages)
        ' After the archive, the row leaves the list, but the database keeps it with DELETED set.
        Assert.Equal({"T7-1002"}, Keys(list, "ID"))
        Assert.False(IsDBNull(Query("SELECT DELETED FROM GL_CHART_ACCOUNT WHERE ID = 'T7-1001'").Rows(0)(0)))
        ' The entry form still holding T7-1001 shows its archive label.
        Assert.True(f.lblArchive.Visible)

        ' Deleting the archived account on its form removes it.
        f.Button2.PerformClick()
        ' After the delete, the row is gone from the table and the form is cleared.
        Assert.Contains("Chart of Account entry deleted.", TestDb.Messages)
        Assert.Equal(0, Query("SELECT ID FROM GL_CHART_ACCOUNT WHERE ID = 'T7-1001'").Rows.Count)
        Assert.Equal("", f.txtno.Text)
        f.Close()
        list.Close()
    End Sub

    <Fact>
    Public Sub RequiredUniqueAndNumericFieldsAreRefusedAndACancelledDeleteKeepsTheRecord()
        TestDb.Init()
        Dim list As GenericListView = OpenList(New ChartAccountClassList, "CHART_ACCOUNT_CLASS")
        ' The first save has an ID and a description but no name. The second has a name but the
        ' sort index "x1". Both are refused, giving the two messages below in that order, and no
        ' row is stored.
        list.Button4.PerformClick()
        Dim f As frmChartAccountClass = Forms.frmChartAccountClass
        f.txtno.Text = "T7-C9"
        f.txtDescription.Text = "Current assets"
        f.Button1.PerformClick()
        f.txtName.Text = "Current"
        f.txtSort.Text = "x1"
        f.Button1.PerformClick()
        Assert.Equal({"Name is required", "Sort Index must be a number"}, TestDb.Messages)
        Assert.Equal(0, Query("SELECT ID FROM GL_CHART_ACCOUNT_CLASS WHERE ID = 'T7-C9'").Rows.Count)
        ' With a numeric sort index the same entry now saves.
        f.txtSort.Text = "2"
        f.Button1.PerformClick()

        TestDb.Messages.Clear()
        ' Button3 starts a new entry. Reusing the ID T7-C9 is refused, and the stored NAME stays
        ' "Current" instead of becoming "Other".
        f.Button3.PerformClick()
        f.txtno.Text = "T7-C9"
        f.txtName.Text = "Other"
        f.txtDescription.Text = "Other"
        f.Button1.PerformClick()
        Assert.Equal({"ID T7-C9 already exists"}, TestDb.Messages)
        Assert.Equal("Current", Query("SELECT NAME FROM GL_CHART_ACCOUNT_CLASS WHERE ID = 'T7-C9'").Rows(0)(0))

        ' With Confirm set to False, the archive below must leave T7-C9 in the list.
        TestDb.Confirm = False
        SelectRow(list, "ID", "T7-C9")
        list.Button5.PerformClick()
        Assert.Contains("T7-C9", Keys(list, "ID"))
        f.Close()
        list.Close()
    End Sub

    <Fact>
    Public Sub PersonnelTypeShowsItsNameAndTheListArchivesWithoutShowingTheForm()
        TestDb.Init()
        Dim list As GenericListView = OpenList(New PersonnelList, "WAREHOUSE_PERSONNEL")
        list.Button4.PerformClick()
        Dim f As frmWarehousePersonnel = Forms.frmWarehousePersonnel
        f.txtno.Text = "T7-P1"
        f.txtFirstName.Text = "Ana"
        f.txtLastName.Text = "Cruz"
        ' The type is chosen by its value CHECKER. The list column shows that stored value, while
        ' the form's combo shows the display text Checker.
        f.cboType.SelectedValue = "CHECKER"
        f.Button1.PerformClick()

        SelectRow(list, "CODE", "T7-P1")
        Assert.Equal("CHECKER", list.grid("TYPE", list.grid.CurrentRow.Index).Value)
        list.Button2.PerformClick()
        Assert.Equal("Checker", f.cboType.Text)
        Assert.Equal("Ana", f.txtFirstName.Text)
        ' Under Mono, closing the entry form also closes the list, so the list is opened again.
        f.Close()
        ' The list reopened here is a new GenericListView, so the archive below runs with no entry
        ' form shown.
        list = OpenList(New PersonnelList, "WAREHOUSE_PERSONNEL")
        SelectRow(list, "CODE", "T7-P1")
        list.Button5.PerformClick()
        Assert.False(Forms.frmWarehousePersonnel.Visible)
        Assert.Contains("Warehouse Personnel T7-P1 archived.", TestDb.Messages)
        ' Besides the message, the archived personnel code no longer appears when the list is read
        ' again.
        Assert.DoesNotContain("T7-P1", Keys(list, "CODE"))
        list.Close()
    End Sub

    <Fact>
    Public Sub CustomersAreAddedSearchedAndDeletedThroughTheList()
        TestDb.Init()
        ' T7Z is not among the seeded area codes, so each customer's first save fails with "Area
        ' code T7Z not found". The second save with a real area code succeeds, which gives the
        ' four alternating messages asserted below.
        Exec("INSERT INTO AREACODE (AREACODE, CITY, PROVINCE) VALUES ('T7A', 'MAKATI', 'METRO MANILA'), ('T7B', 'CEBU CITY', 'CEBU')")
        Exec("INSERT INTO CHANNEL (CHNCODE, CHNNAME) VALUES ('T7G', 'Grocery')")
        Exec("INSERT INTO AGENT (SMCODE, SMNAME) VALUES ('T7S', 'Ben Reyes')")
        Exec("INSERT INTO TERMS (CODE, DESCRIPTION, DAYS) VALUES ('T7T', 'T7 THIRTY DAYS', 30)")
        Dim list As GenericListView = OpenList(New CutomerPartialList, "CUSTOMER")
        Dim f As frmCustomer = Forms.frmCustomer
        For Each c In {New String() {"T7-CU1", "T7 Alpha Store", "T7B"}, New String() {"T7-CU2", "T7 Beta Mart", "T7A"}}
            list.Button4.PerformClick()
            ' A new customer has no terms until they are chosen; the second is saved without.
            Assert.Equal(-1, f.cboTerms.SelectedIndex)
            f.txtCustCode.Text = c(0)
            f.txtCustName.Text = c(1)
            f.txtAreaCode.Text = "T7Z"
            f.txtChannel.Text = "T7G"
            f.cboAgent.SelectedValue = "T7S"
            ' Only T7-CU1 gets terms, so T7-CU2 is stored with an empty TERMS and joins as
            ' "T7-CU2:T7S::5000".
            If c(0) = "T7-CU1" Then f.cboTerms.SelectedValue = "T7T"
            f.txtCreditLine.Text = "5000"
            f.Button1.PerformClick()
            f.txtAreaCode.Text = c(2)
            f.Button1.PerformClick()
        Next
        Assert.Equal({"Area code T7Z not found", "Customer T7-CU1 saved.", "Area code T7Z not found", "Customer T7-CU2 saved."}, TestDb.Messages)
        ' The last save was T7-CU2 with area T7A, so the form shows that area's city and province
        ' joined by a comma.
        Assert.Equal("MAKATI, METRO MANILA", f.txtCity.Text)
        Assert.Equal("Grocery", f.txtChannelName.Text)
        Dim rows = Query("SELECT CUSTCODE, SMCODE, TERMS, CREDITLINE FROM CUSTOMER WHERE CUSTCODE LIKE 'T7-CU%' ORDER BY CUSTCODE").Rows
        ' CDbl turns CREDITLINE into a Double, so 5000 joins as "5000" whatever numeric type the
        ' column returns.
        Assert.Equal({"T7-CU1:T7S:T7T:5000", "T7-CU2:T7S::5000"}, rows.Cast(Of DataRow).Select(Function(r) String.Join(":", r(0), r(1), r(2), CDbl(r(3)))))

        ' Sorted by area code; the search looks in code, name, area and channel.
        Assert.Equal({"T7-CU2", "T7-CU1"}, Keys(list, "CUSTCODE"))
        ' The lowercase text still finds "T7 Alpha Store", so the search ignores case. "T7A" then
        ' matches only T7-CU2's area code.
        list.txtFind.Text = "t7 alpha"
        Assert.Equal({"T7-CU1"}, Keys(list, "CUSTCODE"))
        list.txtFind.Text = "T7A"
        Assert.Equal({"T7-CU2"}, Keys(list, "CUSTCODE"))
        list.txtFind.Text = "nothing like it"
        Assert.Empty(Keys(list, "CUSTCODE"))
        ' With no match, the grid is empty and the count label reads "No record found".
        Assert.Equal("No record found", list.lblCount.Text)

        ' The find box is cleared first, so the row to delete is listed again.
        list.txtFind.Text = ""
        SelectRow(list, "CUSTCODE", "T7-CU1")
        ' For customers, Button5 deletes the record instead of archiving it.
        list.Button5.PerformClick()
        Assert.Contains("Customer entry deleted.", TestDb.Messages)
        Assert.Equal({"T7-CU2"}, Keys(list, "CUSTCODE"))
        f.Close()
        list.Close()
    End Sub

    <Fact>
    Public Sub CustomerInformationSheetIsAddedViewedAndDeletedThroughTheList()
        TestDb.Init()
        Exec("INSERT INTO AREACODE (AREACODE, CITY, PROVINCE) VALUES ('T7C', 'DAVAO CITY', 'DAVAO')")
        Exec("INSERT INTO AGENT (SMCODE, SMNAME) VALUES ('T7S3', 'Lito Santos')")
        Dim list As GenericListView = OpenList(New CustomerInfoList, "CUSTOMER_INFORMATION")
        Dim f As frmCIS = Forms.frmCIS
        ' Both sheets carry the customer code T7X, so the second is refused with a message naming
        ' the first sheet's number, and only T7-R1 is stored.
        For Each c In {New String() {"T7-R1", "T7X", "Gamma Store"}, New String() {"T7-R2", "T7X", "Delta Shop"}}
            list.Button4.PerformClick()
            f.txtNo.Text = c(0)
            f.txtMulti.Text = c(1)
            f.txtBussName.Text = c(2)
            f.txtAreaCode.Text = "T7C"
            f.txtSmCode.Text = "T7S3"
            f.cboType.Text = "Sole proprietor"
            f.txtrCL.Text = "10000"
            f.txtKname1.Text = "Rosa Lim"
            f.cbDTI.Checked = True
            f.cNABdate.Checked = True
            f.Button10.PerformClick()
        Next
        Assert.Equal({"Customer Information Sheet T7-R1 saved.", "Customer code T7X already has Customer Information Sheet # T7-R1"}, TestDb.Messages)
        ' After the area and agent codes are entered, the form shows the city, province and agent
        ' name looked up from the seeded rows.
        Assert.Equal("DAVAO CITY, DAVAO", f.txtCity.Text)
        Assert.Equal("Lito Santos", f.txtSmName.Text)

        Assert.Equal({"T7-R1"}, Keys(list, "CUSTCODE"))
        f.Button13.PerformClick()
        SelectRow(list, "CUSTCODE", "T7-R1")
        list.Button2.PerformClick()
        Assert.Equal("Gamma Store", f.txtBussName.Text)
        Assert.Equal("Rosa Lim", f.txtKname1.Text)
        Assert.Equal("Sole proprietor", f.cboType.Text)
        ' The checkbox states come back as saved: the two checked boxes are set and the unchecked
        ' BIR box stays clear.
        Assert.True(f.cbDTI.Checked AndAlso f.cNABdate.Checked AndAlso Not f.cbBIR.Checked)
        Assert.False(f.dateBDate.Enabled)
        Assert.Equal("ADMIN", f.txtCuserID.Text)

        ' Deleting the sheet the form shows also clears the form.
        list.Button5.PerformClick()
        ' After the delete, the list is empty and the form is cleared.
        Assert.Contains("Customer Information Sheet entry deleted.", TestDb.Messages)
        Assert.Empty(Keys(list, "CUSTCODE"))
        Assert.Equal("", f.txtBussName.Text)
        f.Close()
        list.Close()
    End Sub

    ''' <summary>Under Mono a click into a list behind another window raises no Activated; focus still reads it again.</summary>
    <Fact>
    Public Sub ListIsReadAgainWhenFocusComesBackToItsGrid()
        TestDb.Init()
        Dim list As GenericListView = OpenList(New ChartAccountClassList, "CHART_ACCOUNT_CLASS")
        ' The grid loses focus before a row is added to the table behind the list's back.
        list.txtFind.Focus()
        Exec("INSERT INTO GL_CHART_ACCOUNT_CLASS (ID, NAME) VALUES ('T7-CG', 'Equity')")
        ' Moving focus back to the grid must make the list read its table again, with no Activated
        ' involved.
        list.grid.Focus()
        Application.DoEvents()
        ' The rows are read directly rather than through Keys, because Keys activates the window
        ' and would hide whether focus alone caused the reload.
        Assert.Contains("T7-CG", list.grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("ID").Value.ToString))
        list.Close()
    End Sub

    <Fact>
    Public Sub ListButtonOpensOneListAndAClosedListIsBuiltAgain()
        TestDb.Init()
        Exec("INSERT INTO GL_CHART_ACCOUNT_TYPE (ID, NAME, SORT_INDEX) VALUES ('T7-TY', 'Expense', 1)")
        Forms.frmMain.Show()
        Dim f As frmChartAccountType = Forms.frmChartAccountType
        f.Visible = True
        ' Button4 on the chart account type form opens its list through ViewFactory.
        f.Button4.PerformClick()
        Dim list As GenericListView = ViewFactory.getChartAccountTypeView()
        Assert.True(list.Visible)
        Assert.Equal("Chart of account type", list.Text)
        f.Button4.PerformClick()
        ' A second press reuses the open list: ViewFactory returns the same instance.
        Assert.Same(list, ViewFactory.getChartAccountTypeView())
        list.Close()
        f.Button4.PerformClick()
        Dim again As GenericListView = ViewFactory.getChartAccountTypeView()
        ' Once the list is closed, the next press builds a new instance, and it reads the row
        ' seeded above.
        Assert.NotSame(list, again)
        Assert.Equal({"T7-TY"}, Keys(again, "ID"))
        again.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub InventoryMonitorIsReadOnlyAndSearchesCodeAndName()
        TestDb.Init()
        ' T7M01 has BALANCE 40 and BOBALANCE 2, plus ledger rows for 12 received and 3 returned
        ' bad.
        Exec("INSERT INTO PRODUCT (PCODE, PNAME, BALANCE, BOBALANCE) VALUES ('T7M01', 'T7 Milk 1L', 40, 2), ('T7M02', 'T7 Soap bar', 10, 0)")
        Exec("INSERT INTO STOCKLEDGER (PCODE, MODULE, STOCK_TYPE, QTY) VALUES ('T7M01', 'RECEIVING', 'GOOD', 12), ('T7M01', 'RETURN', 'BAD', 3)")
        Dim list As GenericListView = OpenList(New InventoryMonitorList, "INVENTORY_MONITOR")
        ' Every one of the New, View and Delete buttons is hidden, so the monitor is read-only.
        Assert.False(list.Button4.Visible OrElse list.Button2.Visible OrElse list.Button5.Visible)
        list.txtFind.Text = "t7 milk"
        Assert.Equal({"T7M01"}, Keys(list, "PCODE"))
        Dim cells As DataGridViewCellCollection = list.grid.Rows(0).Cells
        ' Expected values in column order: GOOD STOCK 40 from BALANCE, BAD STOCK 2 from BOBALANCE,
        ' RECEIVING 12, RETURN BAD 3, and RETURN GOOD 0. T7M01 has no return-good ledger row, and
        ' the column must still hold a number, since CDbl would fail on DBNull.
        Assert.Equal({40.0, 2.0, 12.0, 3.0, 0.0}, {cells("GOOD STOCK").Value, cells("BAD STOCK").Value, cells("RECEIVING").Value, cells("RETURN BAD").Value, cells("RETURN GOOD").Value}.Select(Function(o) CDbl(o)))
        ' The prefix T7M0 matches both product codes.
        list.txtFind.Text = "T7M0"
        Assert.Equal({"T7M01", "T7M02"}, Keys(list, "PCODE"))
        list.Close()
    End Sub
End Class
