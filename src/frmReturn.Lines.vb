''' <summary>
''' The lines of a return (ReturnDataTable, from ReturnDao.getItems), the product a typed code brings
''' into a line, the line's prices by its price scheme, the checks Save runs, and scanning.
''' </summary>
Partial Public Class frmReturn

    ''' <summary>
    ''' The lines bound to the grid; LoadItem replaces it, and BlankPcode and InvalidPcode scan its
    ''' rows.
    ''' </summary>
    Dim ReturnDataTable As DataTable
    Dim TOT_cost As Double
    ''' <summary>
    ''' Created on the first Load only, because of the Nothing check, so reloading the form keeps
    ''' the same handler.
    ''' </summary>
    Private barcodeHandler As BarcodeHandler

    Private Sub frmReturn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ' Must exist before LoadItem runs, since LoadItem assigns its gridView and would fail on
        ' Nothing.
        barcodeProcessor = New BarodeProcessor
        If barcodeHandler Is Nothing Then barcodeHandler = New BarcodeHandler(Me, txtBarcodeInput, btnScan)
        LoadItem()
        blankhead()
    End Sub

    ''' <summary>
    ''' Binds the lines of the return in txtInvoiceNo (none for a new one). A new line starts at 0,
    ''' price scheme 1 and type GOOD; the product's units, costs and schemes stay hidden.
    ''' </summary>
    Public Sub LoadItem()
        ReturnDataTable = New ReturnDao().getItems(txtInvoiceNo.Text.ToString.ToUpper.Trim)
        For Each col As DataColumn In ReturnDataTable.Columns
            ' New rows get "" in string columns and 0 in the rest instead of DBNull; PS_USE is
            ' then set to 1 because IsMinimumOrMaximum rejects DBNull and anything outside 1 to 5.
            col.DefaultValue = If(col.DataType Is GetType(String), CObj(""), CObj(0))
        Next
        ReturnDataTable.Columns("PS_USE").DefaultValue = 1
        ReturnDataTable.Columns("TYPE").DefaultValue = "GOOD"
        ReturnDataGridView.DataSource = ReturnDataTable
        barcodeProcessor.gridView = ReturnDataGridView
        ' The column indexes are set here, before any CellEndEdit calls
        ' SetAllDataGridViewCellItem, which reads them to cache the current row's cells.
        With ReturnDataGridView.Columns
            PCodeColumn = .Item("PCODE").Index
            PsUseColumn = .Item("PS_USE").Index
            CaseColumn = .Item("CASE").Index
            PcsColumn = .Item("PCS").Index
            UnitPriceColumn = .Item("UNIT_PRICE").Index
            UsedPriceColumn = .Item("USED_PRICE").Index
            TotPriceColumn = .Item("TOT_PRICE").Index
            TotUcColumn = .Item("TOT_UC").Index
            CostFlColumn = .Item("COST_FL").Index
            CostLsColumn = .Item("COST_LS").Index
            Scheme1Column = .Item("SCHEME1").Index
            Scheme2Column = .Item("SCHEME2").Index
            Scheme3Column = .Item("SCHEME3").Index
            Scheme4Column = .Item("SCHEME4").Index
            Lsch1Column = .Item("LSCH1").Index
            Lsch2Column = .Item("LSCH2").Index
            Lsch3Column = .Item("LSCH3").Index
            Lsch4Column = .Item("LSCH4").Index
        End With
        ' Columns after DATEEXPIRE in grid order are hidden and read-only, holding the product
        ' data LoadProduct fills; PNAME, TOT_PRICE and TOT_UC stay visible but cannot be typed in.
        Dim last As Integer = ReturnDataGridView.Columns("DATEEXPIRE").Index
        For Each col As DataGridViewColumn In ReturnDataGridView.Columns
            col.ReadOnly = {"PNAME", "TOT_PRICE", "TOT_UC"}.Contains(col.Name) Or col.Index > last
            col.Visible = col.Index <= last
        Next
        EntryLines.keep(ReturnDataGridView)
    End Sub

    Private Sub txtInvoiceNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtInvoiceNo.KeyDown
        ' Or evaluates both sides, so this returns unless the key is Enter and the number is not
        ' blank.
        If e.KeyCode <> Keys.Enter Or txtInvoiceNo.Text.Trim = "" Then Return
        ' Three cases: a posted return only warns; a saved unposted one loads its head and lines,
        ' locks the number and totals; an unknown number starts a new return from the sales
        ' invoice.
        If InvoiceIsPosted() Then
            MsgBox("Return # " & txtInvoiceNo.Text.ToUpper.Trim & " is already posted", MsgBoxStyle.Exclamation)
        ElseIf recordexist(txtInvoiceNo.Text.ToString.ToUpper.Trim, "[returns]", "invoice") Then
            LoadUpdate()
            LoadItem()
            txtInvoiceNo.Enabled = False
            TotalCost()
        Else
            LoadSalesInvoice()
        End If
    End Sub

    ''' <summary>A new return takes its customer, agent, date and driver from the sales invoice.</summary>
    Sub LoadSalesInvoice()
        Dim sale As DataTable = New BaseDao().querySP("RETURN_SI_SELECT", New Dictionary(Of String, Object) From {{"@invoice", txtInvoiceNo.Text.ToUpper.Trim}})
        ' An invoice number with no sales invoice leaves the header fields as they were.
        If sale.Rows.Count = 0 Then Return
        With sale.Rows(0)
            txtCustCode.Text = .Item("custcode") & ""
            txtCustName.Text = .Item("custname") & ""
            txtCP.Text = .Item("city") & ",  " & .Item("province")
            txtAddress.Text = .Item("address1") & ",  " & .Item("address2")
            txtSMCode.Text = .Item("smcode") & ""
            txtSMName.Text = .Item("smname") & ""
            txtINVdate.Text = Format(.Item("invdate"), "MM/dd/yyyy")
            txtDriverCode.Text = .Item("drivercode") & ""
            txtDriverName.Text = .Item("drivername") & ""
            txtHelper.Text = .Item("helper") & ""
        End With
        txtRby.Focus()
    End Sub

    ''' <summary>
    ''' A product code brings the product into the line; a price scheme outside 1 to 5 goes back to 1.
    ''' Schemes 1 to 4 take the product's case and piece prices (5 keeps the typed ones), the amount is
    ''' CASE * UNIT_PRICE + PCS * USED_PRICE, and the cost follows DisplayTotCost.
    ''' </summary>
    Private Sub ReturnDataGridView_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles ReturnDataGridView.CellEndEdit
        ' The edited row's cells are cached first, because every step below reads them through the
        ' cached fields.
        SetAllDataGridViewCellItem()
        ' The product is loaded before pricing so the scheme cells read below already hold the new
        ' product's prices.
        If e.ColumnIndex = PCodeColumn Then LoadProduct()
        ' DBNull, values above 5 and values below 1 all reset the scheme; typing 7 gives 1.
        If IsMinimumOrMaximum(psUseCell.Value) Then
            MsgBox("Price scheme must be from 1 to 5", MsgBoxStyle.Exclamation)
            psUseCell.Value = 1
        End If
        ' Only warns; the empty or zero quantity is kept.
        If (e.ColumnIndex = CaseColumn Or e.ColumnIndex = PcsColumn) AndAlso IsEmptyOrIsZero(caseCell, pcsCell) Then
            MsgBox("Case or pcs is required", MsgBoxStyle.Exclamation)
        End If
        Dim scheme As Integer = Val(psUseCell.Value & "")
        ' Scheme 5 passes SchemeIs but not the < 5 test, so its typed prices stay; scheme 3 picks
        ' index 2, copying SCHEME3 into UNIT_PRICE and LSCH3 into USED_PRICE.
        If SchemeIs(scheme) And scheme < 5 Then
            unitPriceCell.Value = {scheme1Cell, scheme2Cell, scheme3Cell, scheme4Cell}(scheme - 1).Value
            usedPriceCell.Value = {lsch1Cell, lsch2Cell, lsch3Cell, lsch4Cell}(scheme - 1).Value
        End If
        ' Val of an empty cell is 0; for CASE 2, UNIT_PRICE 100, PCS 3 and USED_PRICE 10 this
        ' gives 2 * 100 + 3 * 10 = 230.
        totPriceCell.Value = Val(caseCell.Value & "") * Val(unitPriceCell.Value & "") + Val(pcsCell.Value & "") * Val(usedPriceCell.Value & "")
        ' Runs after TOT_PRICE is set, so the cost and the total see the new amount.
        DisplayTotCost()
        TotalCost()
    End Sub

    Private Sub LoadProduct()
        ' Appending "" turns a DBNull cell into an empty code.
        Dim pcode As String = (pCodeCell.Value & "").ToString.ToUpper.Trim
        Dim product As DataTable = New BaseDao().querySP("ITEM_PRODUCT_SELECT", New Dictionary(Of String, Object) From {{"@PCODE", pcode}})
        Dim row As DataGridViewRow = ReturnDataGridView.Rows(CurrentCellRowIndex)
        ' An unknown or blank code clears the code and name; the message appears only when a code
        ' was typed.
        If product.Rows.Count = 0 Then
            If pcode <> "" Then MsgBox("Product code not found", MsgBoxStyle.Exclamation)
            row.Cells("PCODE").Value = ""
            row.Cells("PNAME").Value = ""
            Return
        End If
        ' Each column of the product result is written to the grid cell of the same name, so every
        ' result column must exist in the grid.
        For Each col As DataColumn In product.Columns
            row.Cells(col.ColumnName).Value = product.Rows(0)(col)
        Next
        ' UMUSE is filled separately from UNIT_USE, which has a different name in the product
        ' result.
        row.Cells("UMUSE").Value = product.Rows(0)("UNIT_USE")
    End Sub

    Function InvoiceIsPosted() As Boolean
        Return recordIsPosted(txtInvoiceNo.Text.ToString.ToUpper.Trim, "[returns]", "invoice", "posted", "1")
    End Function

    Function BlankPcode() As Boolean
        Return ReturnDataTable.Select().Any(Function(row) row("PCODE").ToString.Trim = "")
    End Function

    Function InvalidPcode() As Boolean
        ' One recordexist lookup per line; True when any line's code is not found in product.
        Return ReturnDataTable.Select().Any(Function(row) recordexist(row("PCODE").ToString.ToUpper.Trim, "product", "pcode") = False)
    End Function
End Class
