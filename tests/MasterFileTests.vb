Imports System.Reflection

''' <summary>
''' Master files: each maintenance screen adds, changes and deletes rows of its table and refuses
''' what it checks; the search dialogs hand the chosen code back to their caller.
''' </summary>
Public Class MasterFileTests
    ''' <summary>
    ''' A single BaseDao serves the seeding and counting of one test instance.
    ''' </summary>
    Private ReadOnly dao As New BaseDao

    ''' <summary>
    ''' Shared, so the ThreadException handler is added once per run, even though xUnit builds a new
    ''' class instance for every test.
    ''' </summary>
    Private Shared watching As Boolean

    Public Sub New()
        TestDb.Init()
        ' frmMain is shown before any maintenance screen is opened.
        MyProject.Forms.frmMain.Show()
        If Not watching Then
            AddHandler Application.ThreadException, AddressOf ClosedChildPainted
            watching = True
        End If
    End Sub

    ''' <summary>
    ''' Mono still handles window messages (a frame paint) of an MDI child that has just closed
    ''' itself and fails on its disposed handle; without a handler it then exits the application and
    ''' disposes every open form. Any other exception still reaches the test.
    ''' </summary>
    Private Shared Sub ClosedChildPainted(sender As Object, e As Threading.ThreadExceptionEventArgs)
        ' Only an ObjectDisposedException is swallowed; any other exception is thrown again.
        If Not TypeOf e.Exception Is ObjectDisposedException Then Throw e.Exception
    End Sub

    ''' <summary>Form, table, key column, checked column, its box, and whether the menu calls setUpdateMode(False).</summary>
    Public Shared ReadOnly Property Screens As IEnumerable(Of Object())
        Get
            ' Each array supplies the theory's six parameters in order. Only the last two screens
            ' are flagged for setUpdateMode(False).
            Return {
                New Object() {"frmBrand", "BRAND", "BCODE", "BNAME", "txtName", False},
                New Object() {"frmCategory", "CATEGORY", "CCODE", "CNAME", "txtName", False},
                New Object() {"frmUnit", "UNIT", "UCODE", "DESCRIPTION", "txtName", False},
                New Object() {"frmChannel", "CHANNEL", "CHNCODE", "CHNNAME", "txtName", False},
                New Object() {"frmDriver", "DRIVER", "DRIVERCODE", "DRIVERNAME", "txtName", False},
                New Object() {"frmAgent", "AGENT", "SMCODE", "SMNAME", "txtName", False},
                New Object() {"frmLocationList", "LOCATION", "CODE", "DESCRIPTION", "txtName", False},
                New Object() {"frmPlateNumber", "PLATE_NUMBER", "PLATE_NO", "DESCRIPTION", "txtName", False},
                New Object() {"frmCancelReason", "CANCEL_REASON", "CODE", "DESCRIPTION", "txtName", False},
                New Object() {"frmReturnReason", "RETURN_REASON", "IDNO", "TEXT", "txtName", False},
                New Object() {"frmAreaCode", "AREACODE", "AREACODE", "CITY", "txtCity", False},
                New Object() {"frmCompanyList", "COMPANY", "IDNO", "NAME", "txtName", False},
                New Object() {"frmSupplier", "SUPPLIER", "SPCODE", "SPNAME", "txtName", False},
                New Object() {"frmDiscount", "DISCOUNT", "CODE", "DESCRIPTION", "txtName", False},
                New Object() {"frmSupplierAdjustmentType", "SUPPLIER_ADJUSTMENTS_TYPE", "CODE", "DESCRIPTION", "txtName", False},
                New Object() {"frmVoucherCancelReason", "VOUCHER_CANCEL_REASON", "CODE", "DESCRIPTION", "txtName", True},
                New Object() {"frmBank", "BANK", "CODE", "NAME", "txtName", True}}
        End Get
    End Property

    Private Shared Function Ctl(f As Form, name As String) As Control
        ' The search includes nested containers. If nothing is found, the message gives the form's
        ' disposed state and control count, to tell a closed form from a wrong control name.
        Dim found = f.Controls.Find(name, True)
        If found.Length = 0 Then Throw New Exception(f.Name & " disposed=" & f.IsDisposed & " " & name & " controls=" & f.Controls.Count)
        Return found(0)
    End Function

    Private Shared Sub Press(f As Form, button As String)
        ' CType throws if the named control is not a Button.
        CType(Ctl(f, button), Button).PerformClick()
    End Sub

    ''' <summary>Clicks the list row whose column holds the value, as a user's click does.</summary>
    Private Shared Sub ClickRow(grid As DataGridView, column As String, value As String)
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(column).Value.ToString = value)
        grid.CurrentCell = row.Cells(column)
        ' OnCellClick is protected, so it is invoked through reflection to raise CellClick, as a
        ' user's click does, once the current cell is on that row.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, row.Index)})
    End Sub

    Private Function Count(sql As String) As Integer
        ' Returns the first column of the first row; the COUNT(*) queries used here always return
        ' exactly one row.
        Return CInt(dao.queryRawSql(sql).Rows(0)(0))
    End Function

    ''' <summary>New, then the code and the checked box filled in, then Save.</summary>
    Private Shared Sub Enter(f As Form, field As String, code As String, value As String)
        ' Button3 starts a new entry and Button1 saves it.
        Press(f, "Button3")
        Ctl(f, "txtCode").Text = code
        Ctl(f, field).Text = value
        Dim category = f.Controls.Find("cboCategory", True)
        ' Screens that have a category combo get its first item, so the save is not refused for a
        ' missing category.
        If category.Length > 0 Then CType(category(0), ComboBox).SelectedIndex = 0
        Press(f, "Button1")
    End Sub

    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub AScreenAddsChangesAndDeletesRowsAndRefusesWhatItChecks(form As String, table As String, key As String, column As String, field As String, updateMode As Boolean)
        ' Clears T8 rows left behind by earlier runs.
        dao.executeRawSql("DELETE FROM " & table & " WHERE " & key & " LIKE 'T8%'")
        ' Fetches the form's default instance from My.Forms by property name through reflection.
        Dim f As Form = GetType(MyProject.MyForms).GetProperty(form).GetValue(MyProject.Forms)
        ' CallByName calls the method late-bound, because the variable is typed only as Form.
        If updateMode Then CallByName(f, "setUpdateMode", CallType.Method, False)
        f.Visible = True
        f.BringToFront()
        Dim grid As DataGridView = Ctl(f, "Data")

        ' The lowercase code "t8a" is counted below as T8A, and "first" is read back as FIRST, so
        ' both are stored in upper case.
        Enter(f, field, "t8a", "first")
        Enter(f, field, "T8B", "second")
        Assert.Equal(2, Count("SELECT COUNT(*) FROM " & table & " WHERE " & key & " IN ('T8A', 'T8B')"))
        Assert.Equal(2, grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells(key).Value.ToString.StartsWith("T8")))

        ClickRow(grid, key, "T8A")
        Assert.Equal("FIRST", Ctl(f, field).Text)
        ' While an existing row is loaded, the code box is disabled.
        Assert.False(Ctl(f, "txtCode").Enabled)
        Ctl(f, field).Text = "changed"
        Press(f, "Button1")
        ' The changed text is stored as CHANGED.
        Assert.Equal(1, Count("SELECT COUNT(*) FROM " & table & " WHERE " & key & " = 'T8A' AND " & column & " = 'CHANGED'"))

        ClickRow(grid, key, "T8B")
        ' With Confirm set to False the delete must keep T8B; with True it removes the row, clears
        ' the code box and enables it again.
        TestDb.Confirm = False
        Press(f, "Button2")
        Assert.Equal(1, Count("SELECT COUNT(*) FROM " & table & " WHERE " & key & " = 'T8B'"))
        TestDb.Confirm = True
        Press(f, "Button2")
        Assert.Equal(0, Count("SELECT COUNT(*) FROM " & table & " WHERE " & key & " = 'T8B'"))
        Assert.Equal("", Ctl(f, "txtCode").Text)
        Assert.True(Ctl(f, "txtCode").Enabled)

        ' Each attempt pairs a code and a value with the end of the expected message: a reused
        ' code, an empty value, and an empty code.
        For Each attempt In {({"T8A", "again"}, "already is used"), ({"T8C", ""}, "is required"), ({"", "third"}, "is required")}
            TestDb.Messages.Clear()
            Enter(f, field, attempt.Item1(0), attempt.Item1(1))
            ' Single throws unless exactly one message was recorded for the attempt.
            Assert.EndsWith(attempt.Item2, TestDb.Messages.Single())
        Next
        ' After the refusals, T8A is the only T8 row left.
        Assert.Equal(1, Count("SELECT COUNT(*) FROM " & table & " WHERE " & key & " LIKE 'T8%'"))
    End Sub

    <Fact>
    Public Sub BankAndDiscountKeepTheirOtherFields()
        dao.executeRawSql("DELETE FROM BANK WHERE CODE LIKE 'T8%'")
        dao.executeRawSql("DELETE FROM GL_CHART_ACCOUNT WHERE ID = 'T8-1010'")
        dao.executeRawSql("INSERT INTO GL_CHART_ACCOUNT (ID, NAME, ACTIVE) VALUES ('T8-1010', 'CASH IN BANK T8', 1)")
        ' A new bank screen, which reads the accounts as it opens.
        MyProject.Forms.frmBank = Nothing
        Dim bank = MyProject.Forms.frmBank
        bank.setUpdateMode(False)
        bank.Visible = True
        bank.txtCode.Text = "T8BK"
        bank.txtName.Text = "FIRST BANK"
        bank.cboAccount.SelectedValue = "T8-1010"
        bank.txtDepositForm.Text = "DEPOSIT_SLIP"
        bank.chkCustomerBank.Checked = True
        bank.Button1.PerformClick()
        bank.Button3.PerformClick()
        ' Button3 clears the form, leaving no account selected; clicking the row must bring back
        ' the stored account, deposit form and customer-bank flag.
        Assert.Null(bank.cboAccount.SelectedValue)
        ClickRow(bank.Data, "CODE", "T8BK")
        Assert.Equal("T8-1010", bank.cboAccount.SelectedValue)
        Assert.Equal("DEPOSIT_SLIP", bank.txtDepositForm.Text)
        Assert.True(bank.chkCustomerBank.Checked)
        ' The bank's account is looked up by bank code and returns the account's name.
        Assert.Equal("CASH IN BANK T8", New ChartAccountDao().getBankAccount("T8BK").Rows(0)("NAME"))

        dao.executeRawSql("DELETE FROM DISCOUNT WHERE CODE LIKE 'T8%'")
        Dim discount = MyProject.Forms.frmDiscount
        discount.Visible = True
        discount.txtCode.Text = "T8D"
        discount.txtName.Text = "VOLUME"
        ' The rate "x" is refused. Once it is 2.5 with an amount of 100, both are stored.
        discount.txtRate.Text = "x"
        discount.Button1.PerformClick()
        Assert.Contains("Default rate needs to be a number", TestDb.Messages)
        discount.txtRate.Text = "2.5"
        discount.txtAmount.Text = "100"
        discount.Button1.PerformClick()
        Dim row = New DiscountDao().getDiscount("T8D").Rows(0)
        Assert.Equal(2.5, CDbl(row("DEFAULT_RATE")))
        Assert.Equal(100.0, CDbl(row("DEFAULT_AMOUNT")))
    End Sub

    <Fact>
    Public Sub TermsAreSavedChangedAndDeletedAndTheListOpensThem()
        dao.executeRawSql("DELETE FROM TERMS WHERE CODE LIKE 'T8%'")
        Dim terms = MyProject.Forms.frmTerms
        terms.Visible = True
        For Each t In {"T8T1", "T8T2"}
            terms.Button3.PerformClick()
            terms.txtno.Text = t
            terms.txtDescription.Text = "terms " & t
            terms.txtDays.Text = "30"
            terms.Button1.PerformClick()
        Next
        terms.Button3.PerformClick()
        terms.txtno.Text = "T8T1"
        terms.txtDescription.Text = "again"
        ' Both the code and the days are bad here. Only the days message appears first, and the
        ' duplicate code is reported after the days are fixed, so the numeric check comes before
        ' the uniqueness check.
        terms.txtDays.Text = "thirty"
        terms.Button1.PerformClick()
        Assert.Contains("Number of days needs to be a number", TestDb.Messages)
        terms.txtDays.Text = "7"
        terms.Button1.PerformClick()
        Assert.Contains("Terms code already is used", TestDb.Messages)

        ' Button4 opens the terms list. Choosing a row and pressing Button1 there loads it into
        ' the terms form, and DoEvents lets that load run.
        terms.Button4.PerformClick()
        Dim list = MyProject.Forms.frmTermsList
        ClickRow(list.Data, "CODE", "T8T1")
        list.Button1.PerformClick()
        Application.DoEvents()
        Assert.Equal("T8T1", terms.txtno.Text)
        Assert.False(terms.txtno.Enabled)
        terms.txtDays.Text = "45"
        terms.Button1.PerformClick()
        ' The new day count of 45 is stored for T8T1.
        Assert.Equal(45, CInt(New TermsDao().getTerms("T8T1").Rows(0)("DAYS")))

        terms.Button4.PerformClick()
        list = MyProject.Forms.frmTermsList
        ClickRow(list.Data, "CODE", "T8T2")
        list.Button1.PerformClick()
        Application.DoEvents()
        ' Button2 deletes T8T2, leaving T8T1 as the only T8 terms row.
        terms.Button2.PerformClick()
        Assert.Equal(0, New TermsDao().getTerms("T8T2").Rows.Count)
        Assert.Equal(1, Count("SELECT COUNT(*) FROM TERMS WHERE CODE LIKE 'T8%'"))
    End Sub

    ''' <summary>Shows a search dialog as its caller does and, once it is up, finds and picks a code.</summary>
    Private Shared Sub Pick(dialog As Form, find As String)
        ' ShowDialog blocks until the dialog closes, so the timer does the work from inside its
        ' modal loop.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' Ticks before the dialog is up do nothing.
                                   If Not dialog.Visible Then Return
                                   ' The timer is stopped before acting, so no second tick runs
                                   ' while the pick is in progress.
                                   timer.Stop()
                                   Ctl(dialog, "txtFind").Text = find
                                   Dim grid As DataGridView = Ctl(dialog, "Data")
                                   ' Picks the first row left after the find text filters the
                                   ' grid.
                                   grid.CurrentCell = grid(0, 0)
                                   ' Button1 must close the dialog for ShowDialog to return.
                                   Press(dialog, "Button1")
                               End Sub
        timer.Start()
        dialog.ShowDialog()
        timer.Dispose()
    End Sub

    <Fact>
    Public Sub ProductSearchDialogsHandTheChosenCodeToTheProductScreen()
        For Each statement In {"DELETE FROM BRAND WHERE BCODE LIKE 'T8%'", "DELETE FROM CATEGORY WHERE CCODE LIKE 'T8%'", "DELETE FROM UNIT WHERE UCODE LIKE 'T8%'",
                         "INSERT INTO BRAND (BCODE, BNAME) VALUES ('T8B1', 'ONE'), ('T8B2', 'TWO')",
                         "INSERT INTO CATEGORY (CCODE, CNAME) VALUES ('T8C1', 'DRINKS'), ('T8C2', 'SNACKS')",
                         "INSERT INTO UNIT (UCODE, DESCRIPTION) VALUES ('T8U1', 'CASE'), ('T8U2', 'PIECE')"}
            dao.executeRawSql(statement)
        Next
        Dim product = MyProject.Forms.frmProduct
        With MyProject.Forms.frmBrandSearch
            ' With the mode set to PRODUCT, the chosen code ends up on frmProduct, as asserted
            ' below.
            .txtmode.Text = "PRODUCT"
            Pick(MyProject.Forms.frmBrandSearch, "TWO")
        End With
        Assert.Equal("T8B2", product.txtBcode.Text)
        With MyProject.Forms.frmCatSearch
            .txtmode.Text = "PRODUCT"
            ' The lowercase "t8c1" still finds category T8C1.
            Pick(MyProject.Forms.frmCatSearch, "t8c1")
        End With
        Assert.Equal("T8C1", product.txtCCode.Text)
        For Each field In {"UNITUSE", "MFL", "MLS"}
            With MyProject.Forms.frmUnitSearch
                .txtmode.Text = "PRODUCT"
                ' txtField selects which product box receives the unit: one box per pass, so all
                ' three end with T8U2.
                .txtField.Text = field
                Pick(MyProject.Forms.frmUnitSearch, "PIECE")
            End With
        Next
        Assert.Equal({"T8U2", "T8U2", "T8U2"}, {product.txtUnitUse.Text, product.txtMFL.Text, product.txtMLS.Text})

        ' A second opening reads the table again: a brand added meanwhile can be chosen.
        dao.executeRawSql("INSERT INTO BRAND (BCODE, BNAME) VALUES ('T8B3', 'THREE')")
        ' The brand search keeps the PRODUCT mode set earlier, and it must list the brand inserted
        ' after its first opening.
        Pick(MyProject.Forms.frmBrandSearch, "THREE")
        Assert.Equal("T8B3", product.txtBcode.Text)
    End Sub

    <Fact>
    Public Sub AreaAndChannelSearchesHandTheChosenCodeToTheCustomerScreens()
        For Each statement In {"DELETE FROM AREACODE WHERE AREACODE LIKE 'T8%'", "DELETE FROM CHANNEL WHERE CHNCODE LIKE 'T8%'",
                         "INSERT INTO AREACODE (AREACODE, CITY, PROVINCE) VALUES ('T8N', 'NAGA', 'CAMARINES SUR'), ('T8L', 'LEGAZPI', 'ALBAY')",
                         "INSERT INTO CHANNEL (CHNCODE, CHNNAME) VALUES ('T8S', 'SARI-SARI'), ('T8W', 'WHOLESALE')"}
            dao.executeRawSql(statement)
        Next
        ' Each screen is open when its user asks for the search.
        MyProject.Forms.frmCIS.Visible = True
        MyProject.Forms.frmCustomer.Visible = True
        ' In CIS mode, the area search fills frmCIS. "ALBAY" is found through the province, and
        ' the city box shows city and province joined by a comma.
        MyProject.Forms.frmAreaCodeSearch.txtmode.Text = "CIS"
        Pick(MyProject.Forms.frmAreaCodeSearch, "ALBAY")
        Assert.Equal({"T8L", "LEGAZPI, ALBAY"}, {MyProject.Forms.frmCIS.txtAreaCode.Text, MyProject.Forms.frmCIS.txtCity.Text})
        MyProject.Forms.frmChannelSearch.txtmode.Text = "CUSTOMER"
        ' The partial text "WHOLE" finds WHOLESALE, whose code and name go to frmCustomer.
        Pick(MyProject.Forms.frmChannelSearch, "WHOLE")
        Assert.Equal({"T8W", "WHOLESALE"}, {MyProject.Forms.frmCustomer.txtChannel.Text, MyProject.Forms.frmCustomer.txtChannelName.Text})
    End Sub
End Class
