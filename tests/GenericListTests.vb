''' <summary>
''' The generic list screens as ViewFactory builds them (New GenericListView, MdiParent = frmMain,
''' setDelegate) and the entry forms as the list drives them (New, View, Delete).
''' </summary>
Public Class GenericListTests
    Private ReadOnly Property Forms As SyvaNex.My.MyProject.MyForms
        Get
            Return SyvaNex.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Each test starts with no window open inside frmMain.</summary>
    Public Sub New()
        For Each child As Form In Application.OpenForms.Cast(Of Form).Where(Function(c) c.IsMdiChild).ToList()
            child.Close()
        Next
        Application.DoEvents()
    End Sub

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

    ''' <summary>The user comes back to the list from another window: it is activated and reads its table again.</summary>
    Private Function Keys(ByVal v As GenericListView, ByVal column As String) As List(Of String)
        ' Under Mono a BringToFront makes a window active without raising Activated, so the list is
        ' activated, the other window, then the list again, as a user clicking between them.
        Dim other As Form = v.MdiParent.MdiChildren.FirstOrDefault(Function(c) c IsNot v AndAlso c.Visible)
        If other IsNot Nothing Then
            v.Activate()
            other.Activate()
        End If
        v.Activate()
        Application.DoEvents()
        Return v.grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(column).Value.ToString).ToList()
    End Function

    Private Sub SelectRow(ByVal v As GenericListView, ByVal column As String, ByVal key As String)
        Keys(v, column)
        Dim row As DataGridViewRow = v.grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(column).Value.ToString = key)
        v.grid.CurrentCell = row.Cells(0)
    End Sub

    Private Function Query(ByVal sql As String) As DataTable
        Return New BaseDao().queryRawSql(sql)
    End Function

    Private Sub Exec(ByVal sql As String)
        Dim dao As New BaseDao
        dao.executeRawSql(sql)
    End Sub

    <Fact>
    Public Sub ChartAccountIsAddedViewedChangedArchivedAndDeletedThroughTheList()
        TestDb.Init()
        Exec("INSERT INTO GL_CHART_ACCOUNT_TYPE (ID, NAME) VALUES ('T1', 'Asset')")
        Exec("INSERT INTO GL_CHART_ACCOUNT_CLASS (ID, NAME) VALUES ('K1', 'Current')")
        Dim list As GenericListView = OpenList(New ChartAccountList, "CHART_ACCOUNT")
        Assert.Equal("Chart of Accounts", list.Text)
        Dim f As frmChartAccount = Forms.frmChartAccount
        For Each a In {New String() {"1001", "Cash on hand", "2"}, New String() {"1002", "Petty cash", "1"}}
            list.Button4.PerformClick()
            f.txtno.Text = a(0)
            f.txtName.Text = a(1)
            f.cboType.SelectedValue = "T1"
            f.cboClass.SelectedValue = "K1"
            f.txtSort.Text = a(2)
            f.checkActive.Checked = True
            f.Button1.PerformClick()
        Next
        Assert.Contains("Chart of Account 1001 saved.", TestDb.Messages)
        Assert.Equal("ADMIN", f.txtCreateUserID.Text)
        ' Ordered by SORT_INDEX, which the list does not show.
        Assert.Equal({"1002", "1001"}, Keys(list, "ID"))

        SelectRow(list, "ID", "1001")
        list.Button2.PerformClick()
        Assert.Equal("Cash on hand", f.txtName.Text)
        Assert.Equal("Asset", f.cboType.Text)
        Assert.Equal("Current", f.cboClass.Text)
        Assert.False(f.txtno.Enabled)

        f.txtName.Text = "Cash in bank"
        f.Button1.PerformClick()
        Assert.Equal("ADMIN", f.txtUpdateuserID.Text)
        SelectRow(list, "ID", "1001")
        Assert.Equal("Cash in bank", list.grid("NAME", list.grid.CurrentRow.Index).Value)

        TestDb.Messages.Clear()
        list.Button5.PerformClick()
        Assert.Equal({"Are you sure to archive Chart of Account # : 1001?", "Chart of Account 1001 archived."}, TestDb.Messages)
        Assert.Equal({"1002"}, Keys(list, "ID"))
        Assert.False(IsDBNull(Query("SELECT DELETED FROM GL_CHART_ACCOUNT WHERE ID = '1001'").Rows(0)(0)))
        Assert.True(f.lblArchive.Visible)

        ' Deleting the archived account on its form removes it.
        f.Button2.PerformClick()
        Assert.Contains("Chart of Account entry deleted.", TestDb.Messages)
        Assert.Equal(0, Query("SELECT ID FROM GL_CHART_ACCOUNT WHERE ID = '1001'").Rows.Count)
        Assert.Equal("", f.txtno.Text)
        f.Close()
        list.Close()
    End Sub

    <Fact>
    Public Sub RequiredUniqueAndNumericFieldsAreRefusedAndACancelledDeleteKeepsTheRecord()
        TestDb.Init()
        Dim list As GenericListView = OpenList(New ChartAccountClassList, "CHART_ACCOUNT_CLASS")
        list.Button4.PerformClick()
        Dim f As frmChartAccountClass = Forms.frmChartAccountClass
        f.txtno.Text = "C9"
        f.txtDescription.Text = "Current assets"
        f.Button1.PerformClick()
        f.txtName.Text = "Current"
        f.txtSort.Text = "x1"
        f.Button1.PerformClick()
        Assert.Equal({"Name is required", "Sort Index must be a number"}, TestDb.Messages)
        Assert.Equal(0, Query("SELECT ID FROM GL_CHART_ACCOUNT_CLASS WHERE ID = 'C9'").Rows.Count)
        f.txtSort.Text = "2"
        f.Button1.PerformClick()

        TestDb.Messages.Clear()
        f.Button3.PerformClick()
        f.txtno.Text = "C9"
        f.txtName.Text = "Other"
        f.txtDescription.Text = "Other"
        f.Button1.PerformClick()
        Assert.Equal({"ID C9 already exists"}, TestDb.Messages)
        Assert.Equal("Current", Query("SELECT NAME FROM GL_CHART_ACCOUNT_CLASS WHERE ID = 'C9'").Rows(0)(0))

        TestDb.Confirm = False
        SelectRow(list, "ID", "C9")
        list.Button5.PerformClick()
        Assert.Contains("C9", Keys(list, "ID"))
        f.Close()
        list.Close()
    End Sub

    <Fact>
    Public Sub PersonnelTypeShowsItsNameAndTheListArchivesWithoutShowingTheForm()
        TestDb.Init()
        Dim list As GenericListView = OpenList(New PersonnelList, "WAREHOUSE_PERSONNEL")
        list.Button4.PerformClick()
        Dim f As frmWarehousePersonnel = Forms.frmWarehousePersonnel
        f.txtno.Text = "P1"
        f.txtFirstName.Text = "Ana"
        f.txtLastName.Text = "Cruz"
        f.cboType.SelectedValue = "CHECKER"
        f.Button1.PerformClick()

        SelectRow(list, "CODE", "P1")
        Assert.Equal("CHECKER", list.grid("TYPE", list.grid.CurrentRow.Index).Value)
        list.Button2.PerformClick()
        Assert.Equal("Checker", f.cboType.Text)
        Assert.Equal("Ana", f.txtFirstName.Text)
        ' Under Mono, closing the entry form also closes the list, so the list is opened again.
        f.Close()
        list = OpenList(New PersonnelList, "WAREHOUSE_PERSONNEL")
        SelectRow(list, "CODE", "P1")
        list.Button5.PerformClick()
        Assert.False(Forms.frmWarehousePersonnel.Visible)
        Assert.Contains("Warehouse Personnel P1 archived.", TestDb.Messages)
        Assert.DoesNotContain("P1", Keys(list, "CODE"))
        list.Close()
    End Sub

    <Fact>
    Public Sub CustomersAreAddedSearchedAndDeletedThroughTheList()
        TestDb.Init()
        Exec("INSERT INTO AREACODE (AREACODE, CITY, PROVINCE) VALUES ('A1', 'MAKATI', 'METRO MANILA'), ('B2', 'CEBU CITY', 'CEBU')")
        Exec("INSERT INTO CHANNEL (CHNCODE, CHNNAME) VALUES ('GR', 'Grocery')")
        Exec("INSERT INTO AGENT (SMCODE, SMNAME) VALUES ('S1', 'Ben Reyes')")
        Dim list As GenericListView = OpenList(New CutomerPartialList, "CUSTOMER")
        Dim f As frmCustomer = Forms.frmCustomer
        For Each c In {New String() {"CU1", "Alpha Store", "B2"}, New String() {"CU2", "Beta Mart", "A1"}}
            list.Button4.PerformClick()
            f.txtCustCode.Text = c(0)
            f.txtCustName.Text = c(1)
            f.txtAreaCode.Text = "ZZ"
            f.txtChannel.Text = "GR"
            f.cboAgent.SelectedValue = "S1"
            f.cboTerms.SelectedValue = "COD"
            f.txtCreditLine.Text = "5000"
            f.Button1.PerformClick()
            f.txtAreaCode.Text = c(2)
            f.Button1.PerformClick()
        Next
        Assert.Equal({"Area code ZZ not found", "Customer CU1 saved.", "Area code ZZ not found", "Customer CU2 saved."}, TestDb.Messages)
        Assert.Equal("MAKATI, METRO MANILA", f.txtCity.Text)
        Assert.Equal("Grocery", f.txtChannelName.Text)
        Dim row As DataRow = Query("SELECT SMCODE, TERMS, CREDITLINE FROM CUSTOMER WHERE CUSTCODE = 'CU2'").Rows(0)
        Assert.Equal({"S1", "COD", "5000"}, {row(0).ToString, row(1).ToString, CDbl(row(2)).ToString})

        ' Sorted by area code; the search looks in code, name, area and channel.
        Assert.Equal({"CU2", "CU1"}, Keys(list, "CUSTCODE"))
        list.txtFind.Text = "alpha"
        Assert.Equal({"CU1"}, Keys(list, "CUSTCODE"))
        list.txtFind.Text = "A1"
        Assert.Equal({"CU2"}, Keys(list, "CUSTCODE"))
        list.txtFind.Text = "nothing like it"
        Assert.Empty(Keys(list, "CUSTCODE"))
        Assert.Equal("No record found", list.lblCount.Text)

        list.txtFind.Text = ""
        SelectRow(list, "CUSTCODE", "CU1")
        list.Button5.PerformClick()
        Assert.Contains("Customer entry deleted.", TestDb.Messages)
        Assert.Equal({"CU2"}, Keys(list, "CUSTCODE"))
        f.Close()
        list.Close()
    End Sub

    <Fact>
    Public Sub CustomerInformationSheetIsAddedViewedAndDeletedThroughTheList()
        TestDb.Init()
        Exec("INSERT INTO AREACODE (AREACODE, CITY, PROVINCE) VALUES ('C3', 'DAVAO CITY', 'DAVAO')")
        Exec("INSERT INTO AGENT (SMCODE, SMNAME) VALUES ('S3', 'Lito Santos')")
        Dim list As GenericListView = OpenList(New CustomerInfoList, "CUSTOMER_INFORMATION")
        Dim f As frmCIS = Forms.frmCIS
        For Each c In {New String() {"R-1", "CX1", "Gamma Store"}, New String() {"R-2", "CX1", "Delta Shop"}}
            list.Button4.PerformClick()
            f.txtNo.Text = c(0)
            f.txtMulti.Text = c(1)
            f.txtBussName.Text = c(2)
            f.txtAreaCode.Text = "C3"
            f.txtSmCode.Text = "S3"
            f.cboType.Text = "Sole proprietor"
            f.txtrCL.Text = "10000"
            f.txtKname1.Text = "Rosa Lim"
            f.cbDTI.Checked = True
            f.cNABdate.Checked = True
            f.Button10.PerformClick()
        Next
        Assert.Equal({"Customer Information Sheet R-1 saved.", "Customer code CX1 already has Customer Information Sheet # R-1"}, TestDb.Messages)
        Assert.Equal("DAVAO CITY, DAVAO", f.txtCity.Text)
        Assert.Equal("Lito Santos", f.txtSmName.Text)

        Assert.Equal({"R-1"}, Keys(list, "CUSTCODE"))
        f.Button13.PerformClick()
        SelectRow(list, "CUSTCODE", "R-1")
        list.Button2.PerformClick()
        Assert.Equal("Gamma Store", f.txtBussName.Text)
        Assert.Equal("Rosa Lim", f.txtKname1.Text)
        Assert.Equal("Sole proprietor", f.cboType.Text)
        Assert.True(f.cbDTI.Checked AndAlso f.cNABdate.Checked AndAlso Not f.cbBIR.Checked)
        Assert.False(f.dateBDate.Enabled)
        Assert.Equal("ADMIN", f.txtCuserID.Text)

        ' Deleting the sheet the form shows also clears the form.
        list.Button5.PerformClick()
        Assert.Contains("Customer Information Sheet entry deleted.", TestDb.Messages)
        Assert.Empty(Keys(list, "CUSTCODE"))
        Assert.Equal("", f.txtBussName.Text)
        f.Close()
        list.Close()
    End Sub

    <Fact>
    Public Sub InventoryMonitorIsReadOnlyAndSearchesCodeAndName()
        TestDb.Init()
        Exec("INSERT INTO PRODUCT (PCODE, PNAME, BALANCE, BOBALANCE) VALUES ('M01', 'Milk 1L', 40, 2), ('M02', 'Soap bar', 10, 0)")
        Exec("INSERT INTO STOCKLEDGER (PCODE, MODULE, STOCK_TYPE, QTY) VALUES ('M01', 'RECEIVING', 'GOOD', 12), ('M01', 'RETURN', 'BAD', 3)")
        Dim list As GenericListView = OpenList(New InventoryMonitorList, "INVENTORY_MONITOR")
        Assert.False(list.Button4.Visible OrElse list.Button2.Visible OrElse list.Button5.Visible)
        list.txtFind.Text = "milk"
        Assert.Equal({"M01"}, Keys(list, "PCODE"))
        Dim cells As DataGridViewCellCollection = list.grid.Rows(0).Cells
        Assert.Equal({40.0, 2.0, 12.0, 3.0, 0.0}, {cells("GOOD STOCK").Value, cells("BAD STOCK").Value, cells("RECEIVING").Value, cells("RETURN BAD").Value, cells("RETURN GOOD").Value}.Select(Function(o) CDbl(o)))
        list.txtFind.Text = "M0"
        Assert.Equal({"M01", "M02"}, Keys(list, "PCODE"))
        list.Close()
    End Sub
End Class
