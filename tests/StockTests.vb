Imports System.Reflection

''' <summary>
''' Stock as sales, spoilage and receiving move it, counted in cases ([CASE] + PCS / pieces per case),
''' and the two System Settings that stock and blocking read: Allow negative inventory and the terms
''' excluded from the blocking count.
''' </summary>
Public Class StockTests
    Private ReadOnly dao As New BaseDao

    ''' <summary>Two products of 12 and 24 pieces a case with 10 and 5 cases of good stock at T20W.</summary>
    Public Sub New()
        TestDb.Init()
        MyProject.Forms.frmMain.Show()
        For Each sql As String In {
            "INSERT INTO AGENT (SMCODE, SMNAME) SELECT 'T20A', 'AGENT TWENTY' WHERE NOT EXISTS (SELECT 1 FROM AGENT WHERE SMCODE = 'T20A')",
            "INSERT INTO TERMS (CODE, DESCRIPTION, DAYS) SELECT 'T20T', 'TWENTY DAYS', 20 WHERE NOT EXISTS (SELECT 1 FROM TERMS WHERE CODE = 'T20T')",
            "INSERT INTO TERMS (CODE, DESCRIPTION, DAYS) SELECT 'T20X', 'CONSIGNMENT', 60 WHERE NOT EXISTS (SELECT 1 FROM TERMS WHERE CODE = 'T20X')",
            "INSERT INTO LOCATION (CODE, DESCRIPTION) SELECT 'T20W', 'WAREHOUSE TWENTY' WHERE NOT EXISTS (SELECT 1 FROM LOCATION WHERE CODE = 'T20W')",
            "INSERT INTO SUPPLIER (SPCODE, SPNAME) SELECT 'T20S', 'SUPPLIER TWENTY' WHERE NOT EXISTS (SELECT 1 FROM SUPPLIER WHERE SPCODE = 'T20S')",
            "DELETE FROM CUSTOMER WHERE CUSTCODE LIKE 'T20%'", "DELETE FROM PRODUCT WHERE PCODE LIKE 'T20%'", "DELETE FROM STOCKLEDGER WHERE PCODE LIKE 'T20%'",
            "DELETE FROM SI_HEAD WHERE INVOICE LIKE 'T20-%'", "DELETE FROM SI_ITEM WHERE INVOICE LIKE 'T20-%'", "DELETE FROM ACC_MASTER_INVOICE WHERE INVOICE LIKE 'T20-%'",
            "DELETE FROM RECEIVING WHERE INVOICE LIKE 'T20-%'", "DELETE FROM SPOILAGE WHERE INVOICE LIKE 'T20-%'", "DELETE FROM SPOILAGE_ITEM WHERE INVOICE LIKE 'T20-%'",
            "INSERT INTO CUSTOMER (CUSTCODE, CUSTNAME, SMCODE, TERMS, PS) VALUES ('T20C', 'STORE TWENTY', 'T20A', 'T20T', 1)",
            "INSERT INTO PRODUCT (PCODE, PNAME, UNIT_USE, QTYCASE, QTYLOOSE, M_FL, M_LS, COST_FL, COST_LS, SCHEME1, LSCH1, BALANCE) " &
                "VALUES ('T20P1', 'SOAP', 'CS', 1, 12, 'CS', 'PC', 120, 10, 144, 12, 10), ('T20P2', 'SHAMPOO', 'CS', 1, 24, 'CS', 'PC', 240, 10, 288, 12, 5)",
            "INSERT INTO STOCKLEDGER (PCODE, MODULE, REFERENCE, STOCK_TYPE, LOCATION, QTY) VALUES ('T20P1', 'RECEIVING', 'T20-R0', 'GOOD', 'T20W', 10), " &
                "('T20P2', 'RECEIVING', 'T20-R0', 'GOOD', 'T20W', 5)"}
            dao.executeRawSql(sql)
        Next
    End Sub

    ''' <summary>PRODUCT.BALANCE of a product, checked against the sum of its good ledger rows.</summary>
    Private Function Balance(pcode As String) As Double
        Dim good As Double = CDbl(Value("SELECT BALANCE FROM PRODUCT WHERE PCODE = '" & pcode & "'"))
        Assert.Equal(good, CDbl(Value("SELECT SUM(QTY) FROM STOCKLEDGER WHERE PCODE = '" & pcode & "' AND STOCK_TYPE = 'GOOD'")), 6)
        Return good
    End Function

    ''' <summary>A new order of T20C at T20W on the order screen.</summary>
    Private Function Order(no As String) As frmOrder
        Dim f = MyProject.Forms.frmOrder
        f.Visible = True
        f.Button5.PerformClick()
        f.txtInvoiceNo.Text = no
        Key(f.txtInvoiceNo, Keys.Enter)
        f.txtCustCode.Text = "T20C"
        Key(f.txtCustCode, Keys.Enter)
        f.cboLocation.SelectedValue = "T20W"
        Return f
    End Function

    ''' <summary>Types a line into a spoilage or receiving grid: a new row of its table, then each typed column's edit ends.</summary>
    Private Shared Sub Line(grid As DataGridView, ParamArray values() As Object)
        Dim t As DataTable = grid.DataSource
        Dim r As DataRow = t.NewRow
        For i As Integer = 0 To values.Length - 1 Step 2
            r(values(i)) = values(i + 1)
        Next
        grid.DataSource = Nothing
        t.Rows.Add(r)
        grid.DataSource = t
        For i As Integer = 0 To values.Length - 1 Step 2
            Dim col As Integer = grid.Columns(values(i)).Index
            grid.CurrentCell = grid.Rows(t.Rows.Count - 1).Cells(col)
            GetType(DataGridView).GetMethod("OnCellEndEdit", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(col, t.Rows.Count - 1)})
        Next
    End Sub

    <Fact>
    Public Sub AnInvoiceTakesItsLinesOutOfStockAndItsCancellingPutsThemBack()
        Dim f = Order("T20-1")
        OrderLine(f.OrderDataGridView, "PCODE", "T20P1", "CASE", 2, "PCS", 6)
        OrderLine(f.OrderDataGridView, "PCODE", "T20P2", "PCS", 12)
        f.Button1.PerformClick()
        Assert.Contains("Record Save", TestDb.Messages)
        Dim inv = MyProject.Forms.frmInvoice
        inv.Visible = True
        inv.txtNO.Text = "T20-1"
        Key(inv.txtNO, Keys.Enter)
        inv.Button1.PerformClick()
        Assert.Contains("Order T20-1 invoiced", TestDb.Messages)
        ' 2 cases 6 of 12 pieces and 12 of 24 pieces: 2.5 and 0.5 cases out of T20W.
        Assert.Equal(7.5, Balance("T20P1"))
        Assert.Equal(4.5, Balance("T20P2"))
        Assert.Equal(-3.0, CDbl(Value("SELECT SUM(QTY) FROM STOCKLEDGER WHERE MODULE = 'SALES ORDER' AND REFERENCE = 'T20-1' AND LOCATION = 'T20W'")))
        Assert.Equal("1", Value("SELECT INVTSTATUS FROM SI_HEAD WHERE INVOICE = 'T20-1'"))

        Dim m = MyProject.Forms.frmManualInvoice
        m.Visible = True
        m.TabControl1.SelectedTab = m.TabPage2
        m.txtInvoice.Text = "T20-1"
        m.Button4.PerformClick()
        Assert.Contains("Cancel invoice sucess", TestDb.Messages)
        Assert.Equal(10.0, Balance("T20P1"))
        Assert.Equal(5.0, Balance("T20P2"))
        m.txtInvoice.Text = "T20-1"
        m.Button4.PerformClick()
        Assert.Contains("Invoice already cancelled", TestDb.Messages)
        Assert.Equal(10.0, Balance("T20P1"))
    End Sub

    <Fact>
    Public Sub ASpoilageLineMovesWhatAReceivingLineOfTheSameCasesAndPiecesMoves()
        With MyProject.Forms.frmReceiving
            .Visible = True
            .txtNo.Enabled = True
            .txtNo.Text = "T20-RC1"
            Key(.txtNo, Keys.Enter)
            .txtSupplierCode.Text = "T20S"
            .cboLocation.Text = "T20W"
            Line(.data, "PCODE", "T20P1", "CASE", 1, "PCS", 6)
            .Button2.PerformClick()
            Assert.Contains("Receiving saved", TestDb.Messages)
        End With
        With MyProject.Forms.frmReceivingPost
            .Visible = True
            .txtNO.Text = "T20-RC1"
            .LoadReceiving()
            .Button1.PerformClick()
            Assert.Contains("Receiving posted", TestDb.Messages)
        End With
        Assert.Equal(11.5, Balance("T20P1"))

        Dim f = MyProject.Forms.frmSpoilage
        f.Visible = True
        f.txtNo.Text = "T20-SP1"
        Key(f.txtNo, Keys.Enter)
        Line(f.data, "PCODE", "T20P1", "CASE", 1, "PCS", 6)
        f.Button1.PerformClick()
        Assert.Contains("Record Save", TestDb.Messages)
        f.Button3.PerformClick()
        MyProject.Forms.frmSpoilagePost.Button1.PerformClick()
        Assert.Contains("Spoilage posted", TestDb.Messages)
        Assert.Equal(-1.5, CDbl(Value("SELECT QTY FROM STOCKLEDGER WHERE MODULE = 'SPOILAGE' AND REFERENCE = 'T20-SP1'")))
        Assert.Equal(1.5, CDbl(Value("SELECT QTY FROM STOCKLEDGER WHERE MODULE = 'RECEIVING' AND REFERENCE = 'T20-RC1'")))
        Assert.Equal(10.0, Balance("T20P1"))
    End Sub

    ''' <summary>Allow negative inventory saved on the System Settings screen, and the order screen opened anew.</summary>
    Private Function OrderScreenWith(allowNegative As Boolean) As frmOrder
        Dim setup = MyProject.Forms.frmSystemSetup
        setup.Show()
        setup.General.SelectedTab = setup.TabPage3
        setup.checkNegInvt.Checked = allowNegative
        setup.Button4.PerformClick()
        setup.Close()
        MyProject.Forms.frmOrder.Close()
        Dim f = Order("T20-2")
        OrderLine(f.OrderDataGridView, "PCODE", "T20P1", "CASE", 10, "PCS", 6)
        Return f
    End Function

    <Fact>
    Public Sub AnOrderLineBeyondStockIsRefusedUnlessNegativeInventoryIsAllowed()
        Try
            Dim f = OrderScreenWith(False)
            Assert.Contains("Not enough stock of T20P1, only 10 in stock", TestDb.Messages)
            Assert.Equal({0.0, 0.0}, {CDbl(f.OrderDataGridView("CASE", 0).Value), CDbl(f.OrderDataGridView("PCS", 0).Value)})
            TestDb.Messages.Clear()
            f = OrderScreenWith(True)
            Assert.DoesNotContain("Not enough stock of T20P1, only 10 in stock", TestDb.Messages)
            Assert.Equal({10.0, 6.0}, {CDbl(f.OrderDataGridView("CASE", 0).Value), CDbl(f.OrderDataGridView("PCS", 0).Value)})
            Assert.Equal("1,512.00", f.txtSale.Text)
        Finally
            Call New SetupDao().updateSetup(SetupDao.KEY_NEGATIVE_INVENTORY, "INVT", "Allow Negative Inventory", "Allow Negative Inventory", True, SetupDao.KEY_NEGATIVE_INVENTORY, "FALSE")
        End Try
    End Sub

    <Fact>
    Public Sub AnInvoiceOfAnExcludedTermDoesNotCountTowardsBlocking()
        dao.executeRawSql("INSERT INTO ACC_MASTER_INVOICE (INVOICE, CUSTCODE, TERM, NETSALE, BALANCE) VALUES " &
                          "('T20-B1', 'T20C', 'T20T', 100, 100), ('T20-B2', 'T20C', 'T20T', 100, 40), ('T20-B3', 'T20C', 'T20X', 100, 100)")
        Dim customers As New CustomerDao
        Assert.Equal(3, customers.getUnpaidInvoiceCount("T20C"))
        Assert.Single(customers.getBlockedCustomerList.Select("CUSTCODE = 'T20C'"))
        Dim setup = MyProject.Forms.frmSystemSetup
        Try
            setup.Show()
            setup.checkListTerms.SetItemChecked(setup.checkListTerms.Items.IndexOf("T20X"), True)
            setup.saveTermsExclude()
            Assert.Equal(2, customers.getUnpaidInvoiceCount("T20C"))
            Assert.Empty(customers.getBlockedCustomerList.Select("CUSTCODE = 'T20C'"))
        Finally
            setup.Close()
            Call New SetupDao().deleteGroup(SetupDao.KEY_TERM_EXCLUDE)
        End Try
    End Sub
End Class
