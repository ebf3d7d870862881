Imports System.Data.SqlClient
Imports System.Reflection

Public Class ProductTests

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so this runs before every test.
    ''' </summary>
    Public Sub New()
        TestDb.Init()
        MyProject.Forms.frmMain.Show()
    End Sub

    Private Shared Sub Exec(ByVal sql As String, ParamArray values() As Object)
        SyvaNex.OpenConn()
        Try
            Dim cmd As New SqlCommand(sql, SyvaNex.conn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        Finally
            SyvaNex.conn.Close()
        End Try
    End Sub

    ''' <summary>A supplier and two of its products (case and piece barcodes), made afresh.</summary>
    Private Shared Sub Supplier(ByVal spcode As String, ParamArray pcodes() As String)
        ' Deleting first makes the helper repeatable: each call leaves exactly the listed products
        ' under a fresh supplier.
        Exec("DELETE FROM PRODUCT WHERE SPCODE = @p0", spcode)
        Exec("DELETE FROM SUPPLIER WHERE SPCODE = @p0", spcode)
        Exec("INSERT INTO SUPPLIER (SPCODE, SPNAME) VALUES (@p0, @p1)", spcode, spcode & " TRADING")
        Dim dao As New ProductDao
        For Each p As String In pcodes
            ' Each product gets case barcode C plus its code and piece barcode P plus its code,
            ' which the barcode tests scan and look up. The Boolean result must be True.
            Assert.True(dao.insertProduct(spcode, spcode & " TRADING", p, p & " ITEM", "CS", 240, 24, "CS", 240, 24, "PC", 10,
                10, 264, 11, 0, 0, 0, 0, 0, 0, 0, 0, 0, "", "", "1", "ADMIN", "ADMINISTRATOR", "C" & p, "", "", 2, "P" & p))
        Next
    End Sub

    <Fact>
    Public Sub PasswordChangeChecksOldPasswordAndConfirmation()
        ' The current password is read first, so the test works with whatever value earlier tests
        ' left behind.
        Dim current As String = New ProductDao2().getProductPassword()
        Dim f = MyProject.Forms.frmPasswordChange
        f.Show()
        ' Appending X guarantees a wrong old password. Each failed click leaves one message, and
        ' the stored password must survive both failures.
        f.txtOld.Text = current & "X" : f.txtNew.Text = "SECRET" : f.txtConfirm.Text = "SECRET"
        f.Button1.PerformClick()
        ' txtNew still holds SECRET, so only the mismatched confirmation fails this time.
        f.txtOld.Text = current : f.txtConfirm.Text = "SECRE"
        f.Button1.PerformClick()
        Assert.Equal({"Invalid old password", "New password and confirmation do not match"}, TestDb.Messages)
        Assert.Equal(current, New ProductDao2().getProductPassword())
        f.txtConfirm.Text = "SECRET"
        f.Button1.PerformClick()
        ' Only with the old password and the confirmation both right is the new one stored.
        Assert.Equal("Product password changed", TestDb.Messages.Last)
        Assert.Equal("SECRET", New ProductDao2().getProductPassword())
    End Sub

    <Fact>
    Public Sub PasswordGateRefusesWrongPasswordAndOpensProductOnRight()
        ' This sets a known password. frmProduct is hidden first, so its visibility shows whether
        ' the gate opened it.
        Call New ProductDao2().updateProductPassword("OPEN1")
        MyProject.Forms.frmProduct.Hide()
        Dim f = MyProject.Forms.frmPassword
        f.Show()
        ' The lowercase form is refused, so the comparison is case-sensitive and the gate stays
        ' open.
        f.txtPassword.Text = "open1"
        f.Button1.PerformClick()
        Assert.Equal({"Invalid password"}, TestDb.Messages)
        Assert.True(f.Visible)
        Assert.False(MyProject.Forms.frmProduct.Visible)
        f.txtPassword.Text = "OPEN1"
        f.Button1.PerformClick()
        ' The right password closes the gate and shows the product screen.
        Assert.False(f.Visible)
        Assert.True(MyProject.Forms.frmProduct.Visible)
    End Sub

    <Fact>
    Public Sub BarcodeUpdateLoadsProductAndSavesItsBarcodes()
        Supplier("TBU", "TBU001")
        Dim f = MyProject.Forms.frmBarcodeUpdate
        f.Show()
        ' An unknown code gives a message. The lowercase tbu001 then finds the product and fills
        ' code, name, supplier and both barcodes with the C and P prefixes from Supplier.
        f.txtPcode.Text = "NOSUCH"
        Key(f.txtPcode, Keys.Enter)
        Assert.Equal("Product code not found", TestDb.Messages.Last)
        f.txtPcode.Text = "tbu001"
        Key(f.txtPcode, Keys.Enter)
        Assert.Equal({"TBU001", "TBU001 ITEM", "TBU", "CTBU001", "PTBU001"}, {f.txtPcode.Text, f.txtDescription.Text, f.txtSpcode.Text, f.txtCase.Text, f.txtPcs.Text})
        f.txtCase.Text = "4800001"
        f.txtPcs.Text = "4800002"
        ' Saving replaces both barcodes: the new piece barcode finds the product, and the product
        ' row holds the new case barcode.
        f.Button1.PerformClick()
        Assert.Equal("Product updated", TestDb.Messages.Last)
        Dim dt = New ProductDao2().getProductCode("4800002")
        Assert.Equal("TBU001", dt.Rows(0)("PCODE"))
        Assert.Equal("4800001", New ProductDao2().getProduct("TBU001").Rows(0)("BARCODE"))
    End Sub

    ''' <summary>A screen that scans into a grid with PCODE, PNAME, CASE, PCS, as frmOrder and frmReturn do.</summary>
    Private Class ScanScreen
        Inherits Form
        Implements BarcodeHandlerCallback
        ''' <summary>
        ''' The columns are named as the processor uses them: PCODE identifies a row, and scans add
        ''' to CASE or PCS.
        ''' </summary>
        Public Grid As New DataGridView
        Public Input As New TextBox
        Public Scan As New Button With {.Text = "S&tart Scanning"}
        Public Allowed As Boolean
        ''' <summary>
        ''' The processor writes into Grid once the constructor assigns it to gridView.
        ''' </summary>
        Public Processor As New BarodeProcessor

        Public Sub New()
            For Each c As String In {"PCODE", "PNAME", "CASE", "PCS"}
                Grid.Columns.Add(c, c)
            Next
            Grid.Dock = DockStyle.Bottom
            Input.Top = 0 : Scan.Top = 30
            Controls.AddRange({Grid, Input, Scan})
            Processor.gridView = Grid
        End Sub

        ''' <summary>
        ''' The handler calls this with each entered code, and the screen passes it on to the
        ''' processor.
        ''' </summary>
        Public Sub barcodeHandlerCallBackFound(barcode As String) Implements BarcodeHandlerCallback.barcodeHandlerCallBackFound
            Processor.processBarcode(barcode)
        End Sub

        ''' <summary>
        ''' The handler asks this before it starts scanning, so while Allowed is False the button
        ''' does not switch on.
        ''' </summary>
        Public Function barcodeHandlerCallBackCanStartScanning() As Boolean Implements BarcodeHandlerCallback.barcodeHandlerCallBackCanStartScanning
            Return Allowed
        End Function
    End Class

    <Fact>
    Public Sub ScannedCodeFindsItsProductByCaseOrPieceBarcode()
        Supplier("TBS", "TBS001", "TBS002")
        Using s As New ScanScreen
            s.Show()
            ' The handler is attached to this screen's input box and button and reports through
            ' the screen's callbacks.
            Dim handler As New BarcodeHandler(s, s.Input, s.Scan)
            s.Grid.Rows.Add("TBS001", "TBS001 ITEM", 2, 0)
            s.Grid.Rows.Add("TBS002", "TBS002 ITEM", 0, 5)
            ' Scanning is not allowed yet, so the click does not start it, the entered code is
            ' ignored and CASE stays 2.
            s.Scan.PerformClick()
            s.Input.Text = "CTBS001"
            Key(s.Input, Keys.Enter)
            Assert.Equal(2, s.Grid.Rows(0).Cells("CASE").Value)
            s.Allowed = True
            ' Now allowed, the click starts scanning and the button text switches to Stop.
            s.Scan.PerformClick()
            Assert.Equal("S&top Scanning", s.Scan.Text)
            ' Each Enter clears the box. The lowercase case barcode adds one case to row 0 (2 →
            ' 3), and each piece barcode adds one piece to row 1 (5 → 7).
            For Each code As String In {"ctbs001", "PTBS002", "PTBS002"}
                s.Input.Text = code
                Key(s.Input, Keys.Enter)
                Assert.Equal("", s.Input.Text)
            Next
            Assert.Equal(3, s.Grid.Rows(0).Cells("CASE").Value)
            Assert.Equal(7, s.Grid.Rows(1).Cells("PCS").Value)
            ' A second click stops scanning and restores the start text.
            s.Scan.PerformClick()
            Assert.Equal("S&tart Scanning", s.Scan.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TransferExportsSupplierProductsAndImportsThemBack()
        Supplier("TTR", "TTR001", "TTR002")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "syvanex-transfer")
        IO.Directory.CreateDirectory(folder)
        Dim f = MyProject.Forms.frmTransfer
        f.Show()
        f.cboSupplier.SelectedValue = "TTR"
        ' An empty destination is refused before any file is written.
        f.txtDestination.Text = ""
        f.Button2.PerformClick()
        Assert.Equal("Destination folder is required", TestDb.Messages.Last)
        f.txtDestination.Text = folder
        f.Button2.PerformClick()
        ' The export file is named after the supplier code.
        Dim file = IO.Path.Combine(folder, "PRODUCT_TTR.xml")
        Assert.Equal("2 product(s) exported to " & file, TestDb.Messages.Last)
        ' The other database: one product missing, the other changed.
        Exec("DELETE FROM PRODUCT WHERE PCODE = 'TTR002'")
        Exec("UPDATE PRODUCT SET PNAME = 'OLD', SCHEME1 = 1 WHERE PCODE = 'TTR001'")
        f.txtBrowse.Text = file
        f.Button4.PerformClick()
        ' The import restores TTR001's name from the file and recreates TTR002 with its piece
        ' barcode.
        Assert.Equal("Import product done: 1 New product added. 1 Updated product", TestDb.Messages.Last)
        Dim p1 = New ProductDao2().getProduct("TTR001").Rows(0)
        Dim p2 = New ProductDao2().getProduct("TTR002").Rows(0)
        Assert.Equal({"TTR001 ITEM", "PTTR002"}, {p1("PNAME"), p2("BARCODE_PCS")})
    End Sub

    ''' <summary>Types a new product of supplier TPR on the product screen, as a user fills the boxes.</summary>
    Private Shared Function NewProduct(ByVal pcode As String) As frmProduct
        ' Supplier TPR is recreated with only TPR001, so a new product typed without a code is
        ' given TPR002. Units CS and PC are added if missing, since the screen rejects a unit it
        ' does not know.
        Supplier("TPR", "TPR001")
        Exec("INSERT INTO UNIT (UCODE, DESCRIPTION) SELECT 'CS', 'CASE' WHERE NOT EXISTS (SELECT 1 FROM UNIT WHERE UCODE = 'CS')")
        Exec("INSERT INTO UNIT (UCODE, DESCRIPTION) SELECT 'PC', 'PIECE' WHERE NOT EXISTS (SELECT 1 FROM UNIT WHERE UCODE = 'PC')")
        Dim f = MyProject.Forms.frmProduct
        f.Show()
        ' Button3 starts a new product.
        f.Button3.PerformClick()
        f.txtSPCode.Text = "tpr"
        ' The lowercase supplier code is found and fills the supplier name.
        Key(f.txtSPCode, Keys.Enter)
        ' With no code given, the screen's own next code stays in the box.
        If pcode <> "" Then f.txtPCode.Text = pcode
        f.txtDescription.Text = "SOAP 100G"
        ' A cost of 1200 per case of 12 gives a case cost of 100.00 and a piece cost of 8.33.
        f.txtUnitUse.Text = "CS" : f.txtCostuse.Text = "1200"
        f.txtMFL.Text = "CS" : f.txtQTTCase.Text = "12"
        f.txtMLS.Text = "PC" : f.txtQTYLoose.Text = "12"
        ' Enter on each markup box fills its price: markup 25 gives scheme 1 at 125.00, a price of
        ' 130 gives markup 30 back, and the empty markups 3 and 4 become 0.
        f.txtSM1.Text = "25"
        Key(f.txtSM1, Keys.Enter)
        f.txtScheme2.Text = "130"
        Key(f.txtScheme2, Keys.Enter)
        Key(f.txtSM3, Keys.Enter)
        Key(f.txtSM4, Keys.Enter)
        ' With an empty code the barcodes are just 4801 and 4802, which the lookups below rely on.
        f.txtBarcode.Text = "4801" & pcode
        f.txtBarcodePcs.Text = "4802" & pcode
        f.cboActivate.Checked = True
        Return f
    End Function

    <Fact>
    Public Sub ProductIsAddedFoundChangedAndDeleted()
        ' Old ledger rows are removed, so the delete is blocked only by the row this test inserts.
        Exec("DELETE FROM STOCKLEDGER WHERE PCODE LIKE 'TPR%'")
        Exec("INSERT INTO BRAND (BCODE, BNAME) SELECT 'TBR', 'BRAND' WHERE NOT EXISTS (SELECT 1 FROM BRAND WHERE BCODE = 'TBR')")
        Dim f = NewProduct("")
        f.txtBcode.Text = "TBR"
        Key(f.txtBcode, Keys.Enter)
        ' The loose price 10.41 agrees with 8.33 marked up 25% (10.4125), and 10.83 with 8.33 at
        ' 30% (10.829).
        Assert.Equal({"TPR TRADING", "TPR002", "100.00", "8.33"}, {f.txtSPname.Text, f.txtPCode.Text, f.txtCostFL.Text, f.txtCostLoose.Text})
        Assert.Equal({"125.00", "10.41", "30", "10.83", "0"}, {f.txtScheme1.Text, f.txtLSCH1.Text, f.txtSM2.Text, f.txtLSCH2.Text, f.txtSM4.Text})
        f.Button1.PerformClick()
        Assert.Equal({"Record save"}, TestDb.Messages)
        Assert.False(f.txtPCode.Enabled)
        ' Found by either barcode, as a scan finds it.
        For Each code As String In {"4801", "4802"}
            Assert.Equal("TPR002", New ProductDao2().getProductCode(code).Rows(0)("PCODE"))
        Next
        ' After a new screen, the product is loaded by its lowercase code, with its creator and
        ' the 36 good units from the ledger.
        f.Button3.PerformClick()
        Exec("INSERT INTO STOCKLEDGER (PCODE, STOCK_TYPE, QTY) VALUES ('TPR002', 'GOOD', 36)")
        f.txtPCode.Text = "tpr002"
        Key(f.txtPCode, Keys.Enter)
        Assert.Equal({"TPR002", "SOAP 100G", "TBR", "125.00", "4801", "4802", "36.00", "ADMIN"}, {f.txtPCode.Text, f.txtDescription.Text, f.txtBcode.Text, f.txtScheme1.Text, f.txtBarcode.Text, f.txtBarcodePcs.Text, f.txtGood.Text, f.txtCreateUserID.Text})
        Assert.True(f.cboActivate.Checked)
        f.txtDescription.Text = "SOAP 120G"
        ' Updating records the signed-in user as the updater.
        f.Button1.PerformClick()
        Assert.Equal("Record updated", TestDb.Messages.Last)
        Assert.Equal({"SOAP 120G", "ADMIN"}, {f.txtDescription.Text, f.txtUpdateuserID.Text})
        ' Delete is refused while the product has a ledger entry.
        f.Button2.PerformClick()
        Assert.Equal("Unable to delete Pcode have entry in GL", TestDb.Messages.Last)
        Exec("DELETE FROM STOCKLEDGER WHERE PCODE = 'TPR002'")
        ' Declining the prompt keeps the row. Confirming deletes it and unlocks the code box.
        TestDb.Confirm = False
        f.Button2.PerformClick()
        Assert.True(recordexist("TPR002", "product", "pcode"))
        TestDb.Confirm = True
        f.Button2.PerformClick()
        Assert.Equal("Record deleted", TestDb.Messages.Last)
        Assert.False(recordexist("TPR002", "product", "pcode"))
        Assert.True(f.txtPCode.Enabled)
    End Sub

    <Fact>
    Public Sub ProductSaveRefusesDuplicateCodeBadUnitAndHighMarkup()
        ' TPR001 already exists from Supplier, so the first save is a duplicate.
        Dim f = NewProduct("TPR001")
        f.Button1.PerformClick()
        Assert.Equal("Product code already used", TestDb.Messages.Last)
        f.txtPCode.Text = "TPR009"
        f.txtSM3.Text = "150"
        f.Button1.PerformClick()
        ' A markup 3 of 150 is refused.
        Assert.Equal("Unable to save, markup 3 is too high", TestDb.Messages.Last)
        f.txtMLS.Text = "XX"
        f.Button1.PerformClick()
        ' The markup is still 150 here, yet the unit message comes, so the MLS check runs before
        ' the markup check; no product is written.
        Assert.Equal("Unable to save invalid MLS", TestDb.Messages.Last)
        Assert.False(recordexist("TPR009", "product", "pcode"))
    End Sub

    <Fact>
    Public Sub ProductTransferTabExportsByFilter()
        Supplier("TPR", "TPR001", "TPR002")
        ' LOCKNA 0 is what puts TPR002, and not TPR001, in the inactive export below.
        Exec("UPDATE PRODUCT SET LOCKNA = '0' WHERE PCODE = 'TPR002'")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "syvanex-transfer")
        IO.Directory.CreateDirectory(folder)
        Dim f = MyProject.Forms.frmProduct
        f.Show()
        f.Control.SelectedTab = f.TabPage2
        ' The Excel and company options start disabled on this tab.
        Assert.False(f.rbExcel.Enabled Or f.rbCompany.Enabled)
        f.txtDestination.Text = folder
        f.cboSupplier.SelectedIndex = -1
        f.rbSupplier.Checked = True
        ' A supplier export with no supplier chosen is refused.
        f.Button9.PerformClick()
        Assert.Equal("Supplier is required", TestDb.Messages.Last)
        f.rbAll.Checked = True
        ' Choosing a supplier checks the supplier option on its own, even after All was picked.
        f.cboSupplier.SelectedValue = "TPR"
        Assert.True(f.rbSupplier.Checked)
        f.Button9.PerformClick()
        Assert.Equal("2 product(s) exported to " & IO.Path.Combine(folder, "PRODUCT_TPR.xml"), TestDb.Messages.Last)
        f.rbAllInActive.Checked = True
        ' The inactive export writes PRODUCT_INACTIVE.xml, which is read back through a DataSet;
        ' of these two products, its pcode column holds only TPR002.
        f.Button9.PerformClick()
        Dim ds As New DataSet
        ds.ReadXml(IO.Path.Combine(folder, "PRODUCT_INACTIVE.xml"))
        Dim codes = ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r("pcode").ToString).ToList
        Assert.Contains("TPR002", codes)
        Assert.DoesNotContain("TPR001", codes)
        ' The shared form is returned to its first tab for later tests.
        f.Control.SelectedTab = f.TabPage1
    End Sub

    <Fact>
    Public Sub PrintListHandsTheReportTheTemplateAndTheChosenSupplier()
        Supplier("TPR", "TPR001", "TPR002")
        Dim f = MyProject.Forms.frmProduct
        f.Show()
        f.cboSupplier.SelectedValue = "TPR"
        ' Button6 prints the product list, and the report text must name the PRODUCT_LIST template
        ' and a TPR supplier filter.
        f.Button6.PerformClick()
        Dim text = MyProject.Forms.Reports.CR.ReportText
        Assert.Contains("Report: PRODUCT_LIST.rpt", text)
        Assert.Contains("SPCODE = TPR", text)
        ' Closing disposes the default instance, so the next access to MyProject.Forms.frmProduct
        ' creates a new one.
        f.Close()
    End Sub
End Class
