Imports System.Data.SqlClient

''' <summary>
''' The order screen's loading, totals, lookups and buttons. An order line takes its product's units,
''' costs and prices (ProductInvoiceDao); its price is the case and loose price of its price scheme
''' (PS_USE, the header's scheme when blank: 1 to 4 are the product's SCHEME/LSCH prices, 5 its cost),
''' less its own discounts UDISC1-3 taken one after another. The header discounts txtDisc1-3 are
''' taken the same way from what the lines leave.
''' </summary>
Partial Public Class frmOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>The grid columns a user types in; the others are filled from the product.</summary>
    Private ReadOnly editable() As String = {"PCODE", "CASE", "PCS", "PS_USE", "UDISC1", "UDISC2", "UDISC3", "LOTNO", "DATEEXPIRE"}
    Private busy As Boolean

    Private Sub frmOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        Try
            cboTerm.DataSource = New TermsDao().getAllTerms
            cboTerm.DisplayMember = "CODE"
            cboTerm.ValueMember = "CODE"
            cboLocation.DataSource = New BaseDao().querySP("si_location")
            cboLocation.DisplayMember = "CODE"
            cboLocation.ValueMember = "CODE"
            allowNegativeInvt = New SetupDao().getBoolean(SetupDao.KEY_NEGATIVE_INVENTORY)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
        ' Mono runs Load again when MdiParent is set; one handler scans.
        If barcodeHandler Is Nothing Then barcodeHandler = New BarcodeHandler(Me, txtBarcodeInput, btnScan)
        barcodeProcessor.gridView = OrderDataGridView
        LoadSIItem()
        BlanckHead()
    End Sub

    ''' <summary>
    ''' The list the order was opened from (frmOrderView's modes) or "All" for order entry; approving
    ''' and disapproving are offered for an order opened from a list of pending orders.
    ''' </summary>
    Public Sub setMode(ByVal value As String)
        mode = value
        Button8.Visible = value.EndsWith("PENDING")
        Button9.Visible = value.EndsWith("PENDING")
    End Sub

    ''' <summary>The header discounts as one text, e.g. "10/5/0".</summary>
    Public Sub GetDC()
        ValDC = Val(txtDisc1.Text) & "/" & Val(txtDisc2.Text) & "/" & Val(txtDisc3.Text)
    End Sub

    ''' <summary>Prices the lines of the item table and shows the order's sale, discount and net.</summary>
    Public Sub Total()
        If DataSet Is Nothing OrElse busy Then Exit Sub
        busy = True
        Try
            TotalPrice = 0
            TotalDisc = 0
            Dim count As Integer = 0
            For Each row As DataRow In DataSet.Tables("item").Rows
                If row.RowState = DataRowState.Deleted OrElse row("PCODE").ToString.Trim = "" Then Continue For
                Dim ps As Integer = Val(row("PS_USE") & "")
                If ps < 1 Or ps > 5 Then
                    ps = txtPS.Value
                    row("PS_USE") = ps
                End If
                Dim casePrice As Double = Val(row(If(ps = 5, "COST_FL", "SCHEME" & ps)) & "")
                Dim loosePrice As Double = Val(row(If(ps = 5, "COST_LS", "LSCH" & ps)) & "")
                Dim amount As Double = Math.Round(Val(row("CASE") & "") * casePrice + Val(row("PCS") & "") * loosePrice, 2)
                Dim net As Double = amount
                For d As Integer = 1 To 3
                    net = net - net * Val(row("UDISC" & d) & "") / 100
                Next
                row("PRICE_USE") = If(Val(row("CASE") & "") > 0, casePrice, loosePrice)
                row("UM_USE") = If(Val(row("CASE") & "") > 0, row("M_FL"), row("M_LS"))
                row("TOT_PRICE") = amount
                row("AMT_DISC") = Math.Round(amount - net, 2)
                TotalPrice = TotalPrice + amount
                TotalDisc = TotalDisc + Math.Round(amount - net, 2)
                count = count + 1
            Next
            Dim rest As Double = TotalPrice - TotalDisc
            AmtDisc1 = Math.Round(rest * Val(txtDisc1.Text) / 100, 2)
            rest = rest - AmtDisc1
            AmtDisc2 = Math.Round(rest * Val(txtDisc2.Text) / 100, 2)
            rest = rest - AmtDisc2
            AmtDisc3 = Math.Round(rest * Val(txtDisc3.Text) / 100, 2)
            TotalDisc = Math.Round(TotalDisc + AmtDisc1 + AmtDisc2 + AmtDisc3, 2)
            TotalNet = Math.Round(TotalPrice - TotalDisc, 2)
            txtSale.Text = Format(TotalPrice, "#,##0.00")
            txtDisc.Text = Format(TotalDisc, "#,##0.00")
            txtNet.Text = Format(TotalNet, "#,##0.00")
            txtCount.Text = count
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            busy = False
        End Try
    End Sub

    ''' <summary>Loads the lines of the order in txtInvoiceNo into the "item" table and the grid.</summary>
    Public Sub LoadSIItem()
        Try
            Call connection.OpenConn()
            SQLCommand = New SqlCommand("si_itemselect", connection.conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@invoice", txtInvoiceNo.Text.ToString.ToUpper.Trim)
            DA = New SqlDataAdapter(SQLCommand)
            DataSet = New DataSet
            DA.Fill(DataSet, "item")
            ' New lines hold 0 in their numbers, as SaveItem reads them with Val.
            For Each column As DataColumn In DataSet.Tables("item").Columns
                If column.DataType IsNot GetType(String) AndAlso column.DataType IsNot GetType(DateTime) Then column.DefaultValue = 0
            Next
            ' The columns are sized once, not kept sized: Mono's grid sizes each new column over
            ' the new-row line before that line has the column's cell, and throws.
            OrderDataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            OrderDataGridView.AllowUserToAddRows = False
            ' Rows as tall as the grid's large font: Mono's grid draws no text in a shorter row.
            OrderDataGridView.RowTemplate.Height = OrderDataGridView.DefaultCellStyle.Font.Height + 8
            OrderDataGridView.DataSource = DataSet.Tables("item")
            EntryLine()
            OrderDataGridView.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            For Each column As DataGridViewColumn In OrderDataGridView.Columns
                column.ReadOnly = Array.IndexOf(editable, column.Name) < 0
                column.Visible = column.Index <= OrderDataGridView.Columns("DATEEXPIRE").Index
            Next
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            connection.conn.Close()
        End Try
        Call Total()
    End Sub

    ''' <summary>
    ''' Keeps a blank line at the end of the order for the next product, in place of the grid's own
    ''' new-row line, whose typed and scanned values Mono's grid puts on other lines.
    ''' </summary>
    Private Sub EntryLine()
        Dim t As DataTable = DataSet.Tables("item")
        If t.Rows.Count = 0 OrElse t.Rows(t.Rows.Count - 1)("PCODE").ToString.Trim <> "" Then t.Rows.Add(t.NewRow)
    End Sub

    ''' <summary>Shows the saved order in txtInvoiceNo; the next save updates it.</summary>
    Public Sub LoadHead()
        Try
            Dim p As New Dictionary(Of String, Object)
            p.Add("@invoice", txtInvoiceNo.Text.ToString.ToUpper.Trim)
            Dim dt As DataTable = New BaseDao().querySP("si_headselect", p)
            If dt.Rows.Count = 0 Then
                MsgBox("Order not found", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Dim head As DataRow = dt.Rows(0)
            txtInvoiceNo.Text = head("INVOICE")
            txtInvoiceNo.Enabled = False
            txtCustCode.Text = head("CUSTCODE").ToString
            txtCustomer.Text = head("CUSTNAME")
            txtCP.Text = head("CITY") & ", " & head("PROVINCE")
            txtAddress.Text = head("ADDRESS1") & " " & head("ADDRESS2")
            txtInvDate.Text = Format(head("INVDATE"), "MM/dd/yyyy")
            txtSMCode.Text = head("SMCODE").ToString
            txtSMName.Text = head("SMNAME")
            cboTerm.SelectedValue = head("TERM").ToString
            txtPS.Value = Math.Min(Math.Max(Val(head("PS") & ""), 1), 5)
            txtDisc1.Text = Format(Val(head("DISCOUNT1") & ""), "0.00")
            txtDisc2.Text = Format(Val(head("DISCOUNT2") & ""), "0.00")
            txtDisc3.Text = Format(Val(head("DISCOUNT3") & ""), "0.00")
            txtStatus.Text = If(head("POSTED") = "1", "POSTED", head("STATUS").ToString) & " " & head("APPROVAL_STATUS").ToString
            For i As Integer = 1 To 10
                Controls.Find("txtPick" & i, True)(0).Text = head("PICKER" & i).ToString
                Controls.Find("txtCheck" & i, True)(0).Text = head("CHECKER" & i).ToString
            Next
            txtAudit1.Text = head("AUDITOR1").ToString
            txtno2.Text = head("INVOICE")
            txtuserid.Text = head("CUSERID").ToString
            txtusername.Text = head("CUSERNAME").ToString
            txtdate2.Text = head("CDATE").ToString
            LoadSIItem()
            If DataSet.Tables("item").Rows.Count > 0 Then cboLocation.SelectedValue = DataSet.Tables("item").Rows(0)("LOCATION").ToString
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub txtInvoiceNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtInvoiceNo.KeyDown
        If e.KeyCode = Keys.Enter AndAlso txtInvoiceNo.Text.Trim <> "" Then
            If recordexist(txtInvoiceNo.Text.ToString.ToUpper.Trim, "SI_HEAD", "invoice") Then
                LoadHead()
            Else
                txtCustCode.Focus()
            End If
        End If
    End Sub

    ''' <summary>A customer brings its names and its agent, terms, discounts and price scheme.</summary>
    Private Sub txtCustCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCustCode.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Try
            Dim p As New Dictionary(Of String, Object)
            p.Add("@custcode", txtCustCode.Text.ToString.ToUpper.Trim)
            Dim dt As DataTable = New BaseDao().querySP("si_customer", p)
            If dt.Rows.Count = 0 Then
                MsgBox("Customer code not found.", MsgBoxStyle.Exclamation)
                txtCustCode.SelectAll()
                Exit Sub
            End If
            With dt.Rows(0)
                txtCustCode.Text = .Item("CUSTCODE")
                txtCustomer.Text = .Item("CUSTNAME").ToString
                txtCP.Text = .Item("CITY") & ", " & .Item("PROVINCE")
                txtAddress.Text = .Item("ADDRESS1") & " " & .Item("ADDRESS2")
                txtSMCode.Text = .Item("SMCODE")
                txtSMName.Text = .Item("SMNAME")
                If .Item("TERMS") <> "" Then cboTerm.SelectedValue = .Item("TERMS")
                txtPS.Value = Math.Min(Math.Max(Val(.Item("PS") & ""), 1), 5)
                txtDisc1.Text = Format(.Item("DISC1"), "0.00")
                txtDisc2.Text = Format(.Item("DISC2"), "0.00")
                txtDisc3.Text = Format(.Item("DISC3"), "0.00")
            End With
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub txtSMCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSMCode.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Try
            Dim p As New Dictionary(Of String, Object)
            p.Add("@smcode", txtSMCode.Text.ToString.ToUpper.Trim)
            Dim dt As DataTable = New BaseDao().querySP("si_agent", p)
            If dt.Rows.Count = 0 Then
                MsgBox("Agent code not found.", MsgBoxStyle.Exclamation)
                txtSMName.Text = ""
            Else
                txtSMCode.Text = dt.Rows(0)("SMCODE")
                txtSMName.Text = dt.Rows(0)("SMNAME").ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub txtDisc_TextChanged(sender As Object, e As EventArgs) Handles txtDisc1.TextChanged, txtDisc2.TextChanged, txtDisc3.TextChanged
        Total()
    End Sub

    ''' <summary>A product code typed or scanned fills its line; any quantity, scheme or discount reprices.</summary>
    Private Sub OrderDataGridView_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles OrderDataGridView.CellValueChanged
        If busy OrElse e.RowIndex < 0 OrElse Array.IndexOf(editable, OrderDataGridView.Columns(e.ColumnIndex).Name) < 0 Then Exit Sub
        Dim view As DataRowView = TryCast(OrderDataGridView.Rows(e.RowIndex).DataBoundItem, DataRowView)
        If view Is Nothing Then Exit Sub
        If OrderDataGridView.Columns(e.ColumnIndex).Name = "PCODE" Then
            Try
                Dim dt As DataTable = New ProductInvoiceDao().getSIProduct(view("PCODE").ToString.ToUpper.Trim)
                If dt.Rows.Count = 0 Then
                    MsgBox("Product code not found.", MsgBoxStyle.Exclamation)
                    view("PNAME") = ""
                Else
                    For Each column As DataColumn In dt.Columns
                        view(column.ColumnName) = dt.Rows(0)(column)
                    Next
                End If
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
            EntryLine()
        End If
        If Not allowNegativeInvt AndAlso Array.IndexOf({"PCODE", "CASE", "PCS"}, OrderDataGridView.Columns(e.ColumnIndex).Name) >= 0 AndAlso
            view("PNAME").ToString.Trim <> "" AndAlso Not InStock(view("PCODE").ToString) Then
            view("CASE") = 0
            view("PCS") = 0
        End If
        Total()
    End Sub

    ''' <summary>
    ''' Whether the order's lines of the product ask for no more than its good stock, counted in cases
    ''' as the warehouse counts them ([CASE] + PCS / QTYLOOSE); says so when they ask for more.
    ''' </summary>
    Private Function InStock(ByVal pcode As String) As Boolean
        Dim ordered As Double = 0
        For Each row As DataRow In DataSet.Tables("item").Rows
            If row.RowState <> DataRowState.Deleted AndAlso String.Compare(row("PCODE").ToString.Trim, pcode.Trim, True) = 0 Then
                ordered = ordered + Val(row("CASE") & "") + Val(row("PCS") & "") / If(Val(row("QTYLOOSE") & "") > 0, Val(row("QTYLOOSE") & ""), 1)
            End If
        Next
        Dim product As DataTable = New ProductDao2().getProduct(pcode.ToUpper.Trim)
        Dim stock As Double = If(product.Rows.Count > 0, Val(product.Rows(0)("GOOD STOCK") & ""), 0)
        If Math.Round(ordered, 4) <= Math.Round(stock, 4) Then Return True
        MsgBox("Not enough stock of " & pcode.ToUpper.Trim & ", only " & stock & " in stock", MsgBoxStyle.Exclamation)
        Return False
    End Function

    ''' <summary>The checks of a save, as the return screen makes them.</summary>
    Private Function CanSave() As Boolean
        OrderDataGridView.EndEdit()
        For Each row As DataRow In DataSet.Tables("item").Select("TRIM(ISNULL(PCODE, '')) = ''")
            row.Delete()
        Next
        DataSet.Tables("item").AcceptChanges()
        Dim lines As Integer = 0
        For Each row As DataRow In DataSet.Tables("item").Rows
            If row("PCODE").ToString.Trim = "" OrElse row("PNAME").ToString.Trim = "" Then
                MsgBox("Unable to save, invalid product code found", MsgBoxStyle.Exclamation)
                OrderDataGridView.Focus()
                Return False
            End If
            lines = lines + 1
        Next
        If txtInvoiceNo.Text.Trim = "" Then
            MsgBox("Invoice no is required.", MsgBoxStyle.Exclamation)
        ElseIf recordexist(txtCustCode.Text.ToString.ToUpper.Trim, "CUSTOMER", "CUSTCODE") = False Then
            MsgBox("Customer code not found.", MsgBoxStyle.Exclamation)
        ElseIf recordexist(txtSMCode.Text.ToString.ToUpper.Trim, "AGENT", "SMCODE") = False Then
            MsgBox("Agent code not found.", MsgBoxStyle.Exclamation)
        ElseIf cboTerm.SelectedItem Is Nothing Then
            MsgBox("Terms is required.", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(txtInvoiceNo.Text.ToString.ToUpper.Trim, "SI_HEAD", "INVOICE", "POSTED", "1") Then
            MsgBox("Unable to save, Invoice already posted.", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(txtInvoiceNo.Text.ToString.ToUpper.Trim, "SI_HEAD", "INVOICE", "STATUS", "CANCELLED") Then
            MsgBox("Order is cancelled", MsgBoxStyle.Exclamation)
        ElseIf lines = 0 Then
            MsgBox("Unable to save, no item found", MsgBoxStyle.Exclamation)
        Else
            Return True
        End If
        Return False
    End Function

    Private Sub PrintOrder()
        If recordexist(txtInvoiceNo.Text.ToString.ToUpper.Trim, "SI_HEAD", "invoice") = False Then
            MsgBox("No record found to print, save first", MsgBoxStyle.Exclamation)
        Else
            Dim report As New ReportUtil
            Dim params As New Dictionary(Of String, Object)
            params.Add("INVOICE", txtInvoiceNo.Text.ToString.ToUpper.Trim)
            report.Generate("Invoice", params, New CrystalDecisions.Windows.Forms.CrystalReportViewer)
            report.printToPrinter()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If CanSave() Then SaveHead()
        EntryLine()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        PrintOrder()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If CanSave() Then
            SaveHead()
            PrintOrder()
        End If
        EntryLine()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    ''' <summary>Takes the saved order to the invoice screen.</summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If recordexist(txtInvoiceNo.Text.ToString.ToUpper.Trim, "SI_HEAD", "invoice") = False Then
            MsgBox("Order not found, save first", MsgBoxStyle.Exclamation)
        Else
            With frmInvoice
                .Visible = True
                .BringToFront()
                .txtNO.Text = txtInvoiceNo.Text.ToString.ToUpper.Trim
                .LoadOrder()
            End With
        End If
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        With frmOrderView
            .Visible = True
            .BringToFront()
        End With
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Decide(False)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Decide(True)
    End Sub

    ''' <summary>Approves or disapproves the order's request for invoicing, under the user's role.</summary>
    Private Sub Decide(ByVal approve As Boolean)
        Dim users As New UserDao
        Dim no As String = txtInvoiceNo.Text.ToString.ToUpper.Trim
        If Not If(approve, users.canApproveOrder, users.canDisApproveOrder) Then
            MsgBox("You are not allowed to " & If(approve, "approve", "disapprove") & " orders", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no, "SI_HEAD", "INVOICE", "APPROVAL_STATUS", "PENDING") = False Then
            MsgBox("Order has no request for approval", MsgBoxStyle.Exclamation)
        ElseIf MsgBox(If(approve, "Approve", "Disapprove") & " order " & no & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Try
                Dim dao As New OrderDao
                If approve Then dao.approveInvoice(no) Else dao.disApproveInvoice(no)
                MsgBox("Order " & no & If(approve, " approved", " disapproved"), MsgBoxStyle.Information)
                LoadHead()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

#Region " Barcode "

    Public Sub barcodeHandlerCallBackFound(barcode As String) Implements BarcodeHandlerCallback.barcodeHandlerCallBackFound
        barcodeProcessor.processBarcode(barcode)
    End Sub

    ''' <summary>Scanning starts once an invoice number is typed, as on the return screen.</summary>
    Public Function barcodeHandlerCallBackCanStartScanning() As Boolean Implements BarcodeHandlerCallback.barcodeHandlerCallBackCanStartScanning
        If txtInvoiceNo.Text = "" Then
            MsgBox("Invoice no is required", MsgBoxStyle.Exclamation)
            txtInvoiceNo.Focus()
            Return False
        End If
        Return True
    End Function

#End Region

End Class
