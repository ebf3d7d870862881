' A purchase-order entry form: the header sits in text boxes and combo boxes, and the order lines
' sit in the grid Data, which is bound to the DataTable table loaded through PurchaseDao. Entering
' or picking an invoice number either generates a new number or loads a stored header, its lines
' and the footer totals. Committing a quantity, product or discount cell runs CellEndEdit, which
' fills the row's unit, price, total and net through a fixed chain of helpers. Saving checks the
' header, then inserts or updates it depending on updateMode, then rewrites every line.
' updateMode, postedMode and the three discount caps are form-wide state that all of these paths
' read.
Imports System.ComponentModel

Public Class frmPurchase
    ''' <summary>
    ''' One DAO instance serves every load, save, delete and reopen call for the header and its
    ''' lines.
    ''' </summary>
    Dim dao As new PurchaseDao
    ''' <summary>
    ''' This is only a warning threshold: CellEndEdit shows a message once the grid passes it, but
    ''' it never stops a line from being added.
    ''' </summary>
    Dim maxInvoiceLine as Integer = 10000
    ''' <summary>
    ''' Chooses between insert (save) and update (modify) in saveUpdateHead. It becomes True after a
    ''' stored header loads or a save succeeds, and newPurchases sets it back to False.
    ''' </summary>
    Dim updateMode as Boolean = false
    ''' <summary>
    ''' Both saveItems and Total read this table directly rather than the grid cells, so each grid
    ''' edit has to reach the bound row before either of them runs.
    ''' </summary>
    Dim table as DataTable
    ''' <summary>
    ''' When True, updateButtons hides the editing buttons and shows the reopen button, and
    ''' txtNo_KeyDown ignores every key.
    ''' </summary>
    Dim postedMode as Boolean
    ''' <summary>
    ''' These are the per-level caps on discount percentages, set once by setDiscount at load.
    ''' CellEndEdit and the txtDisc LostFocus handlers compare entered values against them. Until
    ''' setDiscount runs they are 0, so any positive discount would exceed them.
    ''' </summary>
    Dim discount1 As Integer = 0
    Dim discount2 As Integer = 0
    Dim discount3 As Integer = 0

    ''' <summary>
    ''' Public entry point for other forms. It stores the flag and refreshes the button set straight
    ''' away, without reloading anything.
    ''' </summary>
    Public Sub setPostMode(post as Boolean)
        postedMode = post
        updateButtons()
    End Sub

    ''' <summary>
    ''' Lookups are filled first, then LoadItem binds the grid, and only then are columns set up by
    ''' name, because the later steps address grid columns such as DESCRIPTION and M_LS. setDiscount
    ''' runs last and loads the caps that later discount edits are checked against.
    ''' </summary>
    Private Sub frmPurchase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sizing stays off: Mono's grid sizes each new column over the new-row line before that line
        ' has the column's cell, and throws, each time it binds (its handle is made after this too).
        Data.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        Me.MdiParent = frmMain
        loadTerms()
        loadCompany()
        LoadItem()

        ' The read-only columns are the ones the helpers compute from the product and the
        ' quantity. The hidden columns hold each product's units and costs: umUsed and costUsed
        ' copy from them, and saveItems stores them with the line.
        With Data
            .Columns("DESCRIPTION").ReadOnly = True
            .Columns("UNIT").ReadOnly = True
            .Columns("PRICE").ReadOnly = True
            .Columns("TOTAL").ReadOnly = True
            .Columns("NET").ReadOnly = True

            .Columns("M_LS").Visible = false
            .Columns("M_FL").Visible = false
            .Columns("COST_FL").Visible = false
            .Columns("COST_LS").Visible = false
            .Columns("QTYLOOSE").Visible = false
        End With

        ' With sorting set to programmatic, a header click does not reorder rows.
        ' loadReplenishment and applyHeadDiscount depend on this, because they walk table.Rows and
        ' address grid rows by the same running index.
        For i = 0 To Data.Columns.Count - 1
            Data.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
        Next
        setDiscount()
    End Sub

    ''' <summary>
    ''' Replaces table with a fresh result for the current invoice number and rebinds the grid, so
    ''' any earlier edits still sitting in the grid are discarded. On failure the previous binding
    ''' stays and the error is shown with a tag naming this method.
    ''' </summary>
    Private Sub LoadItem()
        Try
            table = dao.getPurchaseItems(txtNo.Text.ToUpper.Trim)
            Data.DataSource = table
            EntryLines.keep(Data)
        Catch ex As Exception
            MsgBox(ex.Message.ToString + " :LoadItem", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' blankHead runs first, so a number that is not found leaves the header empty, including
    ''' txtNo, instead of keeping fields from the previous order. A found header fills every field,
    ''' locks the number, takes the posted state from the row and switches to update mode.
    ''' </summary>
    Private Sub loadHeader(invoice as String)
        blankHead()
        Try
            Dim dt As DataTable = dao.getPurchase(invoice)
            if dt.Rows.Count > 0 Then
                txtNo.Text = dt.Rows(0)("INVOICE").ToString.Trim
                txtNo.Enabled = False
                txtSpcode.Text = dt.Rows(0)("SPCODE").ToString.Trim
                txtSpname.Text = dt.Rows(0)("SPNAME").ToString.Trim
                txtSalesman.Text = dt.Rows(0)("SALESMAN").ToString.Trim
                cboTerms.Text = dt.Rows(0)("TERMS").ToString.trim
                dtDelivery.Value = dt.Rows(0)("DELIVERY_DATE")
                dtPO.Value = dt.Rows(0)("INVDATE")
                cboCompany.Text = dt.Rows(0)("BILL_TO").ToString.Trim

                txtRemarks.Text = dt.Rows(0)("REMARKS").ToString.Trim
                txtDisc1.Text = dt.Rows(0)("DISCOUNT1").ToString.Trim
                txtDisc2.Text = dt.Rows(0)("DISCOUNT2").ToString.Trim
                txtDisc3.Text = dt.Rows(0)("DISCOUNT3").ToString.Trim

                txtCuserId.Text = dt.Rows(0)("created_by").ToString.Trim
                txtcdate.Text = dt.Rows(0)("date_created").ToString.Trim
                ' A blank POSTED value counts as not posted. Any other value is converted
                ' implicitly to Boolean, so a non-Boolean text there would throw and be reported
                ' by the Catch.
                If dt.Rows(0)("POSTED").ToString.Trim = "" Then
                    postedMode = False
                Else
                    postedMode = dt.Rows(0)("POSTED")
                End If

                updateButtons()
                updateMode = true
            Else
                txtNo.Enabled = True
                updateMode = false
            End If

        Catch ex As Exception
            MsgBox("Error loading header values. "+ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Judging by their click handlers, the hidden set is new, post, save-and-print, save and
    ''' delete, and Button8 is reopen. A posted order can therefore only be reopened, printed,
    ''' listed or closed.
    ''' </summary>
    Private Sub updateButtons()
        If postedMode Then
            Button5.Visible =False
            Button6.Visible =False
            Button3.Visible =False
            Button1.Visible =False
            Button10.Visible =False

            Button8.Visible =True
        Else
            Button5.Visible =true
            Button6.Visible =true
            Button3.Visible =true
            Button1.Visible =true
            Button10.Visible =true

            Button8.Visible =False
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down on an empty box generates the next reference number and moves to the supplier.
    ''' On a stored number they load the header, then the lines, then the totals; Total has to
    ''' follow LoadItem because it reads table. A number that is not stored is kept as a new order.
    ''' Up wraps back to cboCompany, and every other key is marked handled.
    ''' </summary>
    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If postedMode Then
            Exit Sub
        End If

        Try
            If e.KeyCode = Keys.Enter or e.KeyCode = Keys.Down then
                If txtNo.Text = "" Then 'Generate reference number
                    Dim ref as String = getReferenceNumber(1014,"PURCHASES","INVOICE")
                    txtNo.Text = ref.trim
                    txtSpcode.Focus
                Else
                    ' This number is not stored yet. Focus moves on and updateMode keeps its
                    ' current value, so it stays False after newPurchases.
                    If Not recordexist(txtNo.Text.ToString.Trim,"PURCHASES","INVOICE") then
                        txtSpcode.Focus
                    Else
                        loadHeader(txtNo.Text.ToString.Trim)
                        txtNo.Enabled = False
                        updateMode = true
                        LoadItem
                        Total
                    End If
                End If
            ElseIf e.KeyCode = Keys.Up Then
                cboCompany.Focus
            Else
                e.Handled = true
            End If

        Catch ex As Exception
            MsgBox("Error loading reference number. "+ex.Message,MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the drop-down with the term codes. The combo text can still be typed freely, which is
    ''' why the save buttons check the text against the TERMS table again before saving.
    ''' </summary>
    Private Sub loadTerms()
        cboTerms.Items.Clear()
        Dim daoTerms As TermsDao = New TermsDao()
        Dim dt As DataTable = new DataTable()

        Try

            dt = daoTerms.getAllTerms

            If (dt.Rows.Count > 0) Then

                Dim dic As Dictionary(Of String, String) = New Dictionary(Of String, String)()
                For Each row As DataRow In dt.Rows
                    cboTerms.Items.Add(row("CODE"))

                Next

            End If

        Catch ex As Exception
            MsgBox("Error loading terms. " + ex.Message,MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as loadTerms, using company IDNO values. The save buttons check the chosen text
    ''' against the COMPANY table.
    ''' </summary>
    Private Sub loadCompany()
        cboCompany.Items.Clear()
        Dim daoTerms As CompanyDao = New CompanyDao()
        Dim dt As DataTable = new DataTable()

        Try

            dt = daoTerms.getAllCompany

            If (dt.Rows.Count > 0) Then

                Dim dic As Dictionary(Of String, String) = New Dictionary(Of String, String)()
                For Each row As DataRow In dt.Rows
                    cboCompany.Items.Add(row("IDNO"))

                Next

            End If

        Catch ex As Exception
            MsgBox("Error loading company. " + ex.Message,MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Enter or Down with a known supplier code loads its details and moves to terms. With a blank
    ''' or unknown code it opens the search dialog, first clearing the dependent fields so details
    ''' of an earlier supplier are not left beside an invalid code. F1 always searches, and Up goes
    ''' back to the invoice number.
    ''' </summary>
    Private Sub txtSpcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSpcode.KeyDown
        If e.KeyCode = Keys.Enter or e.KeyCode = Keys.Down then
            If txtSpcode.Text = "" Then
                SearchSupplier()
            Else
                If recordexist(txtSpcode.Text.ToUpper.Trim,"supplier","spcode") then
                    loadSupplier(txtSpcode.Text.ToUpper.Trim)
                    cboTerms.Focus
                Else
                    txtSpname.Text = ""
                    txtSalesman.Text = ""
                    cboTerms.Text = ""
                    SearchSupplier()
                End If
            End If
        ElseIf e.KeyCode = Keys.Up Then
            txtNo.Focus
        ElseIf e.KeyCode = Keys.F1 Then
            SearchSupplier
        End If
    End Sub

    ''' <summary>
    ''' The dialog is modal, and nothing here reads it after it closes. Any supplier chosen there
    ''' has to arrive through this form's public members, such as loadSupplier. txtModule tells the
    ''' shared search form which module opened it.
    ''' </summary>
    Sub SearchSupplier()
        With frmSupplierSearch
            .txtModule.Text ="PURCHASING"
            .ShowDialog
        End With
    End Sub

    ''' <summary>
    ''' The dependent fields are cleared before the lookup, so a code that is not found or a failed
    ''' query leaves them blank. When a row is found, its TERMS value overwrites whatever terms were
    ''' already selected, and the code is rewritten in its stored form.
    ''' </summary>
    Public Sub loadSupplier(spcode As String)
        Try
            Dim dao As SupplierDao = New SupplierDao()
            txtSpname.Text = ""
            txtSalesman.Text = ""
            cboTerms.Text = ""

            Dim Dt As DataTable = dao.getSupplier(spcode)
            If Dt.Rows.Count > 0 Then
                txtSpcode.Text = Dt.Rows(0)("SPCODE").ToString.Trim()
                txtSpname.Text = Dt.Rows(0)("SPNAME").ToString.Trim()
                txtSalesman.Text = Dt.Rows(0)("CONTACT").ToString.Trim()
                cboTerms.Text = Dt.Rows(0)("TERMS").ToString.Trim()
            End If

        Catch ex As Exception
            MsgBox("Error loading Supplier. " + ex.Message,MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Runs when any cell edit is committed and branches on the column. For CASE and PCS, only one
    ''' quantity is meant to be nonzero: a positive case count sets PCS to 0, and a positive piece
    ''' count sets CASE to 0. Example: typing 3 in CASE sets PCS to 0, so umUsed picks M_FL and
    ''' costUsed picks COST_FL, and totPrice gives TOTAL = 3 × COST_FL. Any exception inside a
    ''' branch ends the whole handler with one message.
    ''' </summary>
    Private Sub Data_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellEndEdit
        Try
            Select Case e.ColumnIndex
                Case Data.Columns("CASE").Index
                    ' RowCount includes the grid's new-row line, which is why the message
                    ' subtracts one.
                    If Data.RowCount > maxInvoiceLine Then MsgBox("Warning Total no of rows is already " & Data.RowCount - 1 & " ", MsgBoxStyle.Exclamation)
                    ' A line cannot be entered before the order has a number. The quantity is
                    ' reset, the row's product fields are cleared, and focus goes back to txtNo.
                    If txtNo.Text = "" Then
                        MsgBox("Invoice no. is required", MsgBoxStyle.Exclamation)
                        Data.CurrentCell.Value = 0
                        blankItem
                        txtNo.Focus
                    Else
                        If Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim = "" Then
                            Data.CurrentCell.Value = 0
                            If Data.Item(Data.Columns("PCS").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim = "" Then
                                Data.Item(Data.Columns("PCS").Index, Data.CurrentCell.RowIndex).Value = 1
                            ElseIf Data.Item(Data.Columns("PCS").Index, Data.CurrentCell.RowIndex).Value < 1 Then
                                Data.CurrentCell.Value = 1
                            End If
                            If Not Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString = "" Then
                                umUsed
                                costUsed
                                totPrice
                                AmtDisc
                            End If
                        ElseIf Val(Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value) < 1 Then
                            If Data.Item(Data.Columns("PCS").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim = "" Then
                                Data.Item(Data.Columns("PCS").Index, Data.CurrentCell.RowIndex).Value = 1
                            ElseIf Data.Item(Data.Columns("PCS").Index, Data.CurrentCell.RowIndex).Value < 1 Then
                                Data.Item(Data.Columns("PCS").Index, Data.CurrentCell.RowIndex).Value = 1
                            End If
                            If Not Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString = "" Then
                                umUsed
                                costUsed
                                totPrice
                                AmtDisc
                            End If
                        ElseIf Val(Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value) > 0 Then
                            Data.Item(Data.Columns("PCS").Index, Data.CurrentCell.RowIndex).Value = 0
                            If Not Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString = "" Then
                                umUsed
                                costUsed
                                totPrice
                                AmtDisc
                            End If
                        Else
                            Data.CurrentCell.Value = 0
                            If Not Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString = "" Then
                                umUsed
                                costUsed
                                totPrice
                                AmtDisc
                            End If
                        End If
                    End If
                ' This branch mirrors the CASE branch with the two columns swapped. A positive PCS
                ' sets CASE to 0, so umUsed picks M_LS and costUsed picks COST_LS; for example, 24
                ' pieces at a loose cost of 1.50 gives a TOTAL of 36.00.
                Case Data.Columns("PCS").Index
                    If Data.RowCount - 1> maxInvoiceLine Then MsgBox("Warning Total no of rows is already " & Data.RowCount - 1 & "", MsgBoxStyle.Exclamation)
                    If txtNo.Text = "" Then
                        MsgBox("Invoice no. is required", MsgBoxStyle.Exclamation)
                        Data.CurrentCell.Value = 0
                        blankItem
                        txtNo.Focus
                    Else
                        If Data.Item(Data.Columns("PCS").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim = "" Then
                            Data.CurrentCell.Value = 0
                            If Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim = "" Then
                                Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value = 1
                            ElseIf Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value < 1 Then
                                Data.CurrentCell.Value = 1
                            End If
                            If Not Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString = "" Then
                                umUsed
                                costUsed
                                totPrice
                                AmtDisc
                            End If
                        ElseIf Val(Data.Item(Data.Columns("PCS").Index, Data.CurrentCell.RowIndex).Value) < 1 Then
                            If Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim = "" Then
                                Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value = 1
                            ElseIf Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value < 1 Then
                                Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value = 1
                            End If
                            If Not Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString = "" Then
                                umUsed
                                costUsed
                                totPrice
                                AmtDisc
                            End If
                        ElseIf Data.CurrentCell.Value > 0 Then
                            Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value = 0
                            If Not Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString = "" Then
                                umUsed
                                costUsed
                                totPrice
                                AmtDisc
                            End If
                        Else
                            Data.CurrentCell.Value = 0
                            If Not Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString = "" Then
                                umUsed
                                costUsed
                                totPrice
                                AmtDisc
                            End If
                        End If
                    End If

                ' A product code is accepted only after the invoice number and both quantity cells
                ' are filled; the quantity branches fill the second one with 0 or 1. An unknown
                ' code opens the product search instead of failing, and an inactive product needs
                ' confirmation.
                Case Data.Columns("PCODE").Index
                    If txtNo.Text = "" Then
                        MsgBox("Invoice no. is required", MsgBoxStyle.Exclamation)
                        Data.CurrentCell.Value = ""
                        blankItem
                        txtNo.Focus
                    Else
                        If Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value.ToString = "" or Data.Item(Data.Columns("PCS").Index, Data.CurrentCell.RowIndex).Value.ToString = "" Then
                            MsgBox("Quantity is required first", MsgBoxStyle.Exclamation)
                            blankItem
                        ElseIf Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value.ToString = "" or Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString = "" Then
                            MsgBox("Product code is required", MsgBoxStyle.Exclamation)
                            blankItem
                            SearchForProduct("")
                        Else
                            If recordexist(Data.CurrentCell.Value.ToString.Trim.ToUpper,"PRODUCT","PCODE") Then
                                If not isProductActive(Data.CurrentCell.Value.ToString.Trim.ToUpper) then
                                    if MsgBox("Inactive product, sure to proceed?",MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                                        ' The order matters. Loadpcode fills the hidden unit and
                                        ' cost columns, loadDiscountHead seeds the header
                                        ' discounts, umUsed and costUsed copy UNIT and PRICE from
                                        ' those columns, totPrice needs PRICE, and AmtDisc needs
                                        ' TOTAL.
                                        Loadpcode
                                        loadDiscountHead
                                        umUsed
                                        costUsed
                                        totPrice
                                        AmtDisc
                                    Else
                                        blankItem
                                    End If
                                Else
                                    Loadpcode
                                    loadDiscountHead
                                    umUsed
                                    costUsed
                                    totPrice
                                    AmtDisc
                                End If
                            Else
                                ' The typed code is captured before blankItem clears the PCODE
                                ' cell, so the search dialog opens pre-filtered with what the user
                                ' entered.
                                Dim pcode As String = Data.CurrentCell.Value.ToString.Trim
                                blankItem
                                SearchForProduct(pcode)
                            End If
                        End If

                    End If
                ' The product is checked first, so a discount on a line with no product is
                ' accepted without any recalculation. The cap test uses >=, so with a cap of 10 an
                ' entry of 10 passes and 12 is reset to 0.00. A blank entry makes CDbl throw,
                ' which the outer Catch reports.
                Case Data.Columns("DISCOUNT1").Index
                    If recordexist(Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString,"PRODUCT","pcode") Then
                        If discount1 >= CDbl(Data.Item(Data.Columns("DISCOUNT1").Index, Data.CurrentCell.RowIndex).Value) Then
                            totPrice
                            AmtDisc
                        Else
                            MsgBox("Exceeded allow discount",MsgBoxStyle.Exclamation)
                            Data.Item(Data.Columns("DISCOUNT1").Index, Data.CurrentCell.RowIndex).Value = "0.00"
                        End IF
                    End If
                ' Same rule as DISCOUNT1, checked against the second-level cap.
                Case Data.Columns("DISCOUNT2").Index
                    If recordexist(Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString,"PRODUCT","pcode") Then
                        If discount2 >= CDbl(Data.Item(Data.Columns("DISCOUNT2").Index, Data.CurrentCell.RowIndex).Value) Then
                            totPrice
                            AmtDisc
                        Else
                            MsgBox("Exceeded allow discount",MsgBoxStyle.Exclamation)
                            Data.Item(Data.Columns("DISCOUNT2").Index, Data.CurrentCell.RowIndex).Value = "0.00"
                        End IF
                    End If
                ' Same rule as DISCOUNT1, checked against the third-level cap.
                Case Data.Columns("DISCOUNT3").Index
                    If recordexist(Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString,"PRODUCT","pcode") Then
                        If discount3 >= CDbl(Data.Item(Data.Columns("DISCOUNT3").Index, Data.CurrentCell.RowIndex).Value) Then
                            totPrice
                            AmtDisc
                        Else
                            MsgBox("Exceeded allow discount",MsgBoxStyle.Exclamation)
                            Data.Item(Data.Columns("DISCOUNT3").Index, Data.CurrentCell.RowIndex).Value = "0.00"
                        End IF
                    End If
            End Select

        Catch ex As Exception
            MsgBox(ex.Message.ToString + " :data input")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the current row's product, price, discount and amount cells. CASE, PCS and the hidden
    ''' unit and cost columns are left as they were. Every caller depends on the current cell being
    ''' on the row to clear.
    ''' </summary>
    Private Sub blankItem()
        With Data
            .Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value = ""
            .Item(Data.Columns("DESCRIPTION").Index, Data.CurrentCell.RowIndex).Value = ""
            .Item(Data.Columns("UNIT").Index, Data.CurrentCell.RowIndex).Value = ""
            .Item(Data.Columns("PRICE").Index, Data.CurrentCell.RowIndex).Value = 0
            .Item(Data.Columns("DISCOUNT1").Index, Data.CurrentCell.RowIndex).Value = 0
            .Item(Data.Columns("DISCOUNT2").Index, Data.CurrentCell.RowIndex).Value = 0
            .Item(Data.Columns("DISCOUNT3").Index, Data.CurrentCell.RowIndex).Value = 0
            .Item(Data.Columns("TOTAL").Index, Data.CurrentCell.RowIndex).Value = 0
            .Item(Data.Columns("NET").Index, Data.CurrentCell.RowIndex).Value = 0
        End With
    End Sub

    ''' <summary>
    ''' Resets the header to new-order defaults, with both dates set to now and the three discounts
    ''' set to "0" so that applyHeadDiscount can parse them. It does not touch the grid, updateMode
    ''' or postedMode, so callers reload the lines and set the mode themselves.
    ''' </summary>
    Private Sub blankHead()
        txtNo.Text = ""
        txtSpcode.Text = ""
        txtSpname.Text = ""
        txtSalesman.Text = ""
        cboTerms.Text = ""
        dtPO.Value = Now()
        dtDelivery.value = Now()
        txtRemarks.Text = ""
        cboCompany.Text = ""
        txtDisc1.Text="0"
        txtDisc2.Text="0"
        txtDisc3.Text="0"
        txtCuserId.Text = ""
        txtCuserName.Text = ""
        txtcdate.Text = ""
    End Sub


    ''' <summary>
    ''' Copies the header discount percentages into the current line when a product is set. Val
    ''' reads only the leading number, so "5%" becomes 5 and non-numeric text becomes 0. These
    ''' values are not checked against the caps here; the header boxes are capped in their LostFocus
    ''' handlers.
    ''' </summary>
    Private Sub loadDiscountHead()
        Try
            Data.Item(Data.Columns("DISCOUNT1").Index, Data.CurrentCell.RowIndex).Value = Val(txtDisc1.Text.Trim)
            Data.Item(Data.Columns("DISCOUNT2").Index, Data.CurrentCell.RowIndex).Value = Val(txtDisc2.Text.Trim)
            Data.Item(Data.Columns("DISCOUNT3").Index, Data.CurrentCell.RowIndex).Value = Val(txtDisc3.Text.Trim)

        Catch ex As Exception
            MsgBox("Error loading discount head"+ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Picks the unit from the quantity column that is in use: the loose unit when CASE is 0,
    ''' otherwise the full unit when PCS is 0. If both quantities are nonzero, UNIT keeps its old
    ''' value.
    ''' </summary>
    private Sub umUsed()
        Try
            If recordexist(Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString,"product","pcode") Then
                If Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value = 0 Then
                    Data.Item(Data.Columns("UNIT").Index, Data.CurrentCell.RowIndex).Value = Data.Item(Data.Columns("M_LS").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper
                ElseIf Data.Item(Data.Columns("PCS").Index, Data.CurrentCell.RowIndex).Value = 0 Then
                    Data.Item(Data.Columns("UNIT").Index, Data.CurrentCell.RowIndex).Value = Data.Item(Data.Columns("M_FL").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper
                End If

            End If
        Catch ex As Exception
            MsgBox("Error loading UM used"+ex.Message.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the same rule as umUsed to the price: COST_LS when CASE is 0, otherwise COST_FL when
    ''' PCS is 0. The costs must already be in the hidden columns, so Loadpcode has to have run for
    ''' this product.
    ''' </summary>
    Public Sub costUsed()
        Try
            If recordexist(Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString,"product","pcode") Then
                If Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value = 0 Then
                    Data.Item(Data.Columns("PRICE").Index, Data.CurrentCell.RowIndex).Value = Data.Item(Data.Columns("COST_LS").Index, Data.CurrentCell.RowIndex).Value
                ElseIf Data.Item(Data.Columns("PCS").Index, Data.CurrentCell.RowIndex).Value = 0 Then
                    Data.Item(Data.Columns("PRICE").Index, Data.CurrentCell.RowIndex).Value = Data.Item(Data.Columns("COST_FL").Index, Data.CurrentCell.RowIndex).Value
                End If
            End If
        Catch ex As Exception
            MsgBox("Error loading used cost. "+ex.Message.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' TOTAL works out to (CASE + PCS) × PRICE. Because the quantity branches keep one of the two
    ''' at 0, this is simply the quantity in use times its unit price.
    ''' </summary>
    private Sub totPrice()
        Try
            If recordexist(Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString,"PRODUCT","PCODE") Then
                Data.Item(Data.Columns("TOTAL").Index, Data.CurrentCell.RowIndex).Value = Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value * Data.Item(Data.Columns("PRICE").Index, Data.CurrentCell.RowIndex).Value + Data.Item(Data.Columns("PCS").Index, Data.CurrentCell.RowIndex).Value * Data.Item(Data.Columns("PRICE").Index, Data.CurrentCell.RowIndex).Value
            End If
        Catch ex As Exception
            MsgBox("Error loading total cost. "+ex.Message.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' The three discounts are applied in sequence, each on what is left after the earlier ones.
    ''' Example: a TOTAL of 1000 with discounts of 10, 5 and 2 gives 100, then 900 × 5% = 45, then
    ''' 855 × 2% = 17.10, so NET = 837.90. Blank discount cells are set to 0 first so that they
    ''' appear as 0 in the grid.
    ''' </summary>
    Public Sub AmtDisc()
        Try
            If recordexist(Data.Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value.ToString,"product","pcode") Then
                Dim disc1Amount As Double = 0.0
                Dim disc2Amount As Double = 0.0
                Dim disc3Amount As Double = 0.0

                Dim total As Object = Val(Data.Item(Data.Columns("TOTAL").Index, Data.CurrentCell.RowIndex).Value)
                If Data.Item(Data.Columns("DISCOUNT1").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim = "" Then
                    Data.Item(Data.Columns("DISCOUNT1").Index, Data.CurrentCell.RowIndex).Value = 0
                End If

                If Data.Item(Data.Columns("DISCOUNT2").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim = "" Then
                    Data.Item(Data.Columns("DISCOUNT2").Index, Data.CurrentCell.RowIndex).Value = 0
                End If

                If Data.Item(Data.Columns("DISCOUNT3").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim = "" Then
                    Data.Item(Data.Columns("DISCOUNT3").Index, Data.CurrentCell.RowIndex).Value = 0
                End If

                disc1Amount = total * (Val(Data.Item(Data.Columns("DISCOUNT1").Index, Data.CurrentCell.RowIndex).Value) * 0.01)
                disc2Amount = (total - disc1Amount) * (Val(Data.Item(Data.Columns("DISCOUNT2").Index, Data.CurrentCell.RowIndex).Value) * 0.01)
                disc3Amount = (total - disc1Amount - disc2Amount) * (Val(Data.Item(Data.Columns("DISCOUNT3").Index, Data.CurrentCell.RowIndex).Value) * 0.01)


                Data.Item(Data.Columns("NET").Index, Data.CurrentCell.RowIndex).Value = total - (Val(disc1Amount) + Val(disc2Amount) + Val(disc3Amount))

            End if
        Catch ex As Exception
            MsgBox("Error loading discount. "+ex.Message.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Opens the shared product search modally, tagged with this module and pre-filled with the
    ''' search text. As with suppliers, a chosen code comes back through a public member, here
    ''' loadPcodeFromList.
    ''' </summary>
    Public Sub SearchForProduct(param as String)
        With frmProductSearch
            .txtModule.Text ="PURCHASING"
            .txtFind.Text = param
            .ShowDialog
        End With
    End Sub

    ''' <summary>
    ''' Public entry point for a product picked from the list. It writes the code into the current
    ''' cell, which must therefore be the PCODE cell of the target row, and then runs the same fill
    ''' chain as a typed code. It skips the active-product confirmation that CellEndEdit applies.
    ''' </summary>
    Public Sub loadPcodeFromList(byval pcode as String)
        Data.CurrentCell.Value = pcode
        Loadpcode
        loadDiscountHead
        umUsed
        costUsed
        totPrice
        AmtDisc
    End Sub

    ''' <summary>
    ''' Looks the product up by the current cell's value and fills the line's description, units,
    ''' the two costs (SCHEME1 as COST_FL and LSCH1 as COST_LS) and QTYLOOSE. A code that is not
    ''' found clears the row instead.
    ''' </summary>
    Private Sub Loadpcode()
        Try
            Dim dao As ProductInvoiceDao = New ProductInvoiceDao()
            Dim Dt As DataTable

            Dt = dao.getSIProduct(Data.CurrentCell.Value.ToString.Trim.ToUpper)
            If Dt.Rows.Count > 0 Then
                With Data
                    .Item(Data.Columns("PCODE").Index, Data.CurrentCell.RowIndex).Value = Dt.Rows(0)("pcode").ToString.Trim.ToUpper
                    .Item(Data.Columns("DESCRIPTION").Index, Data.CurrentCell.RowIndex).Value  = Dt.Rows(0)("PNAME").ToString.Trim.ToUpper
                    .Item(Data.Columns("M_FL").Index, Data.CurrentCell.RowIndex).Value = Dt.Rows(0)("M_FL").ToString.Trim.ToUpper
                    .Item(Data.Columns("M_LS").Index, Data.CurrentCell.RowIndex).Value = Dt.Rows(0)("M_LS").ToString.Trim.ToUpper
                    .Item(Data.Columns("COST_FL").Index, Data.CurrentCell.RowIndex).Value = Dt.Rows(0)("SCHEME1")
                    .Item(Data.Columns("COST_LS").Index, Data.CurrentCell.RowIndex).Value = Dt.Rows(0)("LSCH1")
                    .Item(Data.Columns("QTYLOOSE").Index, Data.CurrentCell.RowIndex).Value = Dt.Rows(0)("QTYLOOSE").ToString.Trim.ToUpper
                End With
            Else
                MsgBox("Product code not found", MsgBoxStyle.Exclamation)
                blankItem
            End If
        Catch ex As Exception
            MsgBox("Error loading product. "+ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Handling this event replaces the grid's default error dialog with a short message. The
    ''' offending value is not logged or corrected here.
    ''' </summary>
    Private Sub Data_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles Data.DataError
        MsgBox("Data type error, (ex. field require no but text is supplied)",MsgBoxStyle.Exclamation)

    End Sub

    ''' <summary>
    ''' The grid shows an editing control for each cell edit, and this attaches the key filter to
    ''' it. The filter checks the current column each time a key is pressed, because one editor can
    ''' serve different columns.
    ''' </summary>
    Private Sub Data_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles Data.EditingControlShowing

        'Referencing the control showing under Data grid
        Dim validate As Control = e.Control
        AddHandler validate.KeyPress, AddressOf DataGrid_Handle_KeyPress

    End Sub

    ''' <summary>
    ''' Discount cells reject letters only, so digits, a decimal point and a minus sign get through.
    ''' Quantity cells accept only digits and backspace, so quantities stay whole and non-negative.
    ''' Keys in any other column are not filtered.
    ''' </summary>
    Protected Sub DataGrid_Handle_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Select Case Data.CurrentCell.ColumnIndex
            Case Data.Columns("DISCOUNT1").Index,Data.Columns("DISCOUNT2").Index,Data.Columns("DISCOUNT3").Index
                If Char.IsLetter(e.KeyChar) Then
                    e.Handled= True :return
                Else
                    e.Handled= False: Return
                End If
            Case Data.Columns("CASE").Index,Data.Columns("PCS").Index
                If Char.IsNumber(e.KeyChar) Then
                    e.Handled= False :Return
                ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                    e.Handled= False :Return
                Else
                    e.Handled= True:Return
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Up on the first row returns to the invoice number. F1 in the PCODE column opens the product
    ''' search as soon as one of CASE or PCS has a value, but committing a typed code in CellEndEdit
    ''' requires both.
    ''' </summary>
    Private Sub Data_KeyDown(sender As Object, e As KeyEventArgs) Handles Data.KeyDown
        If e.KeyCode = Keys.Up Then
            If Data.CurrentCell.RowIndex = 0 then  txtNo.Focus
        ElseIf e.KeyCode = Keys.F1 Then
            If Data.CurrentCell.ColumnIndex = Data.Columns("PCODE").Index Then
                If Data.Item(Data.Columns("CASE").Index, Data.CurrentCell.RowIndex).Value.ToString = "" and Data.Item(Data.Columns("PCS").Index, Data.CurrentCell.RowIndex).Value.ToString = "" Then
                    MsgBox("Case or pcs is required", MsgBoxStyle.Exclamation)
                Else
                    SearchForProduct("")
                End if
            End If
        End If
    End Sub

    ''' <summary>
    ''' Save. The blank entry line is dropped, then the checks run in order and the first failure
    ''' shows its message and focuses the offending field. The posted check asks the database, so a
    ''' post made from another screen is also caught. Lines are written only if the header save
    ''' succeeds, and the entry line is restored in every case.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        EntryLines.drop(Data)
        If String.IsNullOrEmpty(txtNo.Text.Trim) Then
            MsgBox("Reference number is required", MsgBoxStyle.Exclamation)

            If txtNo.Enabled Then
                txtNo.Focus
            End If
        ElseIf Not recordexist(txtSpcode.Text.Trim, "SUPPLIER", "SPCODE") Then
            MsgBox("Invalid Supplier", MsgBoxStyle.Exclamation)
            txtSpcode.Focus
        ElseIf Not recordexist(cboTerms.Text.Trim, "TERMS", "CODE") Then
            MsgBox("Invalid Terms", MsgBoxStyle.Exclamation)
            cboTerms.Focus
        ElseIf Not recordexist(cboCompany.Text.Trim, "COMPANY", "IDNO") Then
            MsgBox("Invalid Deliver To value", MsgBoxStyle.Exclamation)
            cboCompany.Focus
        ElseIf haveBlankItem Then
            MsgBox("Incomplete data found on item", MsgBoxStyle.Exclamation)
            Data.Focus
        ELSEIf Not Data.RowCount > 0 Then
            MsgBox("No purchase item found.", MsgBoxStyle.Exclamation)
            Data.Focus
        ElseIf recordIsPosted(txtNo.Text.ToString.ToUpper.Trim,"PURCHASES","INVOICE","POSTED","1") Then
            MsgBox("Unable to save, Purchase Order already posted.",MsgBoxStyle.Exclamation)
        Else
            if saveUpdateHead Then
                if saveItems then
                    MsgBox("Purchase saved!", MsgBoxStyle.Information)
                    Total
                End if
            Else
                MsgBox("Error saving header",MsgbOxStyle.Exclamation)
            End If
        End if
        EntryLines.keep(Data)

    End Sub

    ''' <summary>
    ''' Reports True at the first row whose product code is unknown, whose description is empty, or
    ''' whose CASE and PCS are both 0. Exit For stops the later rows from resetting the result to
    ''' False.
    ''' </summary>
    Private Function haveBlankItem() As Boolean
        table.AcceptChanges
        ' The loop covers every grid row: the blank entry line is dropped before the checks. With
        ' no data rows the loop never runs and the result stays False, so the row-count check that
        ' follows catches the empty order.
        For x = 1 To Data.Rows.Count
            If not recordexist(Data.Item(Data.Columns("PCODE").Index, x - 1).Value.ToString.ToUpper.Trim,"product","pcode") then
                haveBlankItem=true : Exit For
            ElseIf Data.Item(Data.Columns("DESCRIPTION").Index, x - 1).Value.ToString = "" then
                haveBlankItem = true : Exit For
            ElseIf Val(Data.Item(Data.Columns("CASE").Index, x - 1).Value) = 0 And Val(Data.Item(Data.Columns("PCS").Index, x - 1).Value) = 0 then
                haveBlankItem = true : Exit For
            Else
                haveBlankItem = false
            End if

        Next
    End Function

    ''' <summary>
    ''' Inserts or updates the header according to updateMode. On success it switches to update mode
    ''' and locks the number, so clicking save again updates the same order instead of inserting it
    ''' a second time.
    ''' </summary>
    Private Function saveUpdateHead() As Boolean
        saveUpdateHead = false
        if updateMode = True then
            saveUpdateHead = modify
        Else
            saveUpdateHead = save
        End If

        If saveUpdateHead Then
            updateMode = true
            txtNo.Enabled = false
        End If

    End Function

    ''' <summary>
    ''' The stored lines are replaced in full: every line for the invoice is deleted, then each row
    ''' of table is inserted with a line number counting from 1 in table order. An exception shows a
    ''' message and returns False, so the callers skip their success steps.
    ''' </summary>
    Private Function saveItems() As Boolean
        saveItems = false
        Try
            dao.deletePurchaseItem(txtNo.Text.Trim.ToUpper)
            Dim counter As Integer = 1
            For Each row As DataRow In table.Rows
                dao.savePurchaseItem(txtNo.Text.Trim.ToUpper,counter,row("CASE"),row("PCS"),row("PCODE").ToString.Trim.ToUpper,row("DESCRIPTION").ToString.Trim.ToUpper, row("M_FL").ToString.Trim.ToUpper,row("M_LS").ToString.Trim.ToUpper,row("COST_LS"),row("COST_FL"),row("QTYLOOSE"),row("UNIT").ToString.Trim.ToUpper,row("PRICE"),row("TOTAL"),row("DISCOUNT1"),row("DISCOUNT2"),row("DISCOUNT3"),row("NET"))
                counter +=1
            Next
            saveItems = True
        Catch ex As Exception
            MsgBox("Error saving item. "+ex.Message.Trim,MsgBoxStyle.Critical)
        End Try
    End Function

    ''' <summary>
    ''' Inserts a new header. Both dates are passed as the pickers' display text, the current user
    ''' from Globals is recorded as the creator, and the discounts go through Val, so non-numeric
    ''' text is stored as 0.
    ''' </summary>
    private Function save() As Boolean
        save = false
        try
            dao.savePurchaseHead(txtNo.Text.Trim.ToUpper,dtPO.Text.ToString,txtSpcode.Text.Trim.ToUpper,txtSpname.Text.Trim.ToUpper,cboTerms.Text.Trim.ToUpper,txtSalesman.Text.Trim.ToUpper,cboCompany.Text.Trim.ToUpper,dtDelivery.Text.Trim,txtRemarks.Text.Trim.ToUpper,Globals.UserId,Val(txtDisc1.Text.Trim),Val(txtDisc2.Text.Trim),Val(txtDisc3.Text.Trim))
            save = true
        Catch ex As Exception
                MsgBox("Error saving purchase header. "+ ex.Message )
        End Try

    End Function

    ''' <summary>
    ''' Sends the same argument list as save, but through the update call for an existing header.
    ''' </summary>
    private Function modify() As Boolean
        modify = false
        try
            dao.updatePurchaseHead(txtNo.Text.Trim.ToUpper,dtPO.Text.ToString,txtSpcode.Text.Trim.ToUpper,txtSpname.Text.Trim.ToUpper,cboTerms.Text.Trim.ToUpper,txtSalesman.Text.Trim.ToUpper,cboCompany.Text.Trim.ToUpper,dtDelivery.Text.Trim,txtRemarks.Text.Trim.ToUpper,Globals.UserId,Val(txtDisc1.Text.Trim),Val(txtDisc2.Text.Trim),Val(txtDisc3.Text.Trim))
            modify = true
        Catch ex As Exception
            MsgBox("Error updating purchase header. "+ ex.Message )
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds the footer from table rather than from the grid's NET cells, using the same
    ''' sequential discount rule as AmtDisc. Example: a line totalling 1000 at 10% plus a line of
    ''' 200 with no discount gives Total 1,200.00, Discount 100.00 and Net 1,100.00.
    ''' </summary>
    Private Sub Total()
        table.AcceptChanges
        Dim disc1Amount As Double = 0.0
        Dim disc2Amount As Double = 0.0
        Dim disc3Amount As Double = 0.0

        Try

            Dim ntotal As Object
            Dim ndiscount As Object
            Dim nnet As Object


            ntotal = 0
            ndiscount = 0
            nnet = 0

            For Each row As DataRow In table.Rows
                ' The blank entry line holds no amounts (Val takes no DBNull).
                If row("PCODE").ToString.Trim = "" Then Continue For
                Dim total as Double = 0.0
                total = Val(row("TOTAL"))
                ntotal = ntotal + Val(total)

                disc1Amount = total * (Val(row("DISCOUNT1")) * 0.01)
                disc2Amount = (total - disc1Amount) * (Val(row("DISCOUNT2")) * 0.01)
                disc3Amount = (total - disc1Amount - disc2Amount) * (Val(row("DISCOUNT3")) * 0.01)


                ndiscount = ndiscount + Val(disc1Amount) + Val(disc2Amount) + Val(disc3Amount)
            Next
            ' The net is worked out from the summed totals and discounts, not by adding up each
            ' row's NET column.
            nnet = ntotal - ndiscount

            txtTotal.Text = Format(ntotal,"#,##0.00")
            txtDiscount.Text = Format(ndiscount ,"#,##0.00")
            txtNet.Text = Format(nnet ,"#,##0.00")
            ' Lines with a product: the blank entry line is there except while saving.
            txtCount.Text = table.Select("ISNULL(PCODE, '') <> ''").Length

        Catch ex As Exception
            MsgBox("Error displaying total. "+ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Closing the form does not check for unsaved changes.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        newPurchases
    End Sub

    ''' <summary>
    ''' Puts the form into insert mode for a new order. blankHead empties txtNo, so LoadItem reloads
    ''' the lines for an empty number, Total refreshes the footer from that table, and focus goes to
    ''' txtNo for number generation.
    ''' </summary>
    Public Sub newPurchases()
        updateMode = false
        blankHead
        txtNo.Enabled = True
        LoadItem
        Total
        txtNo.Focus
    End Sub

    ''' <summary>
    ''' Shows the list form with this form's posted flag, passed through the list's setPostMode.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        With frmPurchaseList
            .setPostMode(postedMode)
            .Visible = true
            .BringToFront
        End With
    End Sub

    ''' <summary>
    ''' Public entry point for an invoice chosen elsewhere. It runs header, then lines, then totals,
    ''' in the same order as loading by number in txtNo_KeyDown.
    ''' </summary>
    Public Sub loadFromList(invoice as String)
        loadHeader(invoice)
        LoadItem
        Total
        Data.Focus
    End Sub

    ''' <summary>
    ''' Printing only happens for a number that is already stored; otherwise the click does nothing.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If recordexist(txtNo.Text.ToString.Trim,"PURCHASES","INVOICE") Then
            With frmPurchasePrint
                .Visible = true
                .BringToFront
                .Print(txtNo.Text.ToString.Trim)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens the posting form for a stored number only. The posting itself happens in that form.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If recordexist(txtNo.Text.ToString.Trim,"PURCHASES","INVOICE") Then
            With frmPurchasePost
                .Visible = true
                .BringToFront
                .loadInvoice(txtNo.Text.ToString.Trim)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reopening needs a stored order that is posted, and the user must confirm. An unposted or
    ''' unknown number just gets a message.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        if not recordexist(txtNo.Text.Trim.ToUpper,"PURCHASES","INVOICE") Then
            MsgBox("Purchase Order not found.",MsgBoxStyle.Exclamation)
        ElseIf not recordIsPosted(txtNo.Text.ToString.ToUpper.Trim,"PURCHASES","INVOICE","POSTED","1") then
            MsgBox("Purchase Order is not posted.",MsgBoxStyle.Exclamation)
        Else
            If MsgBox("Sure to reopen Purchase Order?",MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                reopen
            End If
        End If

    End Sub

    ''' <summary>
    ''' After the reopen call the form is cleared to an empty header and reloaded lines instead of
    ''' showing the reopened order again. Any exception leaves the form as it was.
    ''' </summary>
    Private Sub reopen()
        Try
            dao.reopenPurchase(txtNo.Text.Trim.ToUpper)
            blankHead
            txtNo.Enabled = True
            LoadItem
            Total
        Catch ex As Exception
            MsgBox("Error reopening Purchase Order. "+ex.Message,MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Public entry point that builds a new order for a supplier from a suggestion table, using its
    ''' "SUGGESTED PO" and "CODE" columns. Rows with no positive suggestion are skipped. Each
    ''' remaining row is added to table and then filled by committing CASE and then PCODE, so
    ''' CellEndEdit applies the same checks and pricing as typed entry. Rx counts only the rows
    ''' actually added.
    ''' </summary>
    Public Sub loadReplenishment(byval spcode As String,byval dt As DataTable)
        newPurchases
        loadSupplier(spcode)

        ' The number is generated directly here, after newPurchases has cleared the header, so no
        ' key press in txtNo is needed. The lines are then reloaded for that number.
        txtNo.Text = getReferenceNumber(1014,"PURCHASES","INVOICE")
        LoadItem
        ' An empty suggestion table leaves a new order with just the supplier and number filled
        ' in.
        If Not dt.Rows.Count > 0 Then
            Exit Sub
        Else
            Dim Rx As integer = 0
            For Each Row As DataRow In dt.Rows
                If Not Val(Row("SUGGESTED PO"))>0 Then
                    Continue For
                Else
                    table.Rows.Add()
                    Data.CurrentCell = Data.Rows(Rx).Cells("CASE")
                    ' Each value goes in before the cell opens, as Mono's grid commits the editor's
                    ' text on EndEdit.
                    Data.CurrentCell.Value=Row("SUGGESTED PO")
                    Data.BeginEdit(true)
                    Data.EndEdit


                    ' PCODE is committed after CASE because the PCODE branch of CellEndEdit
                    ' rejects a row whose quantities are still blank. Example: a suggestion of 5
                    ' sets CASE to 5 and PCS to 0, and the code then prices the line as 5 ×
                    ' COST_FL.
                    Data.CurrentCell = Data.Rows(Rx).Cells("PCODE")
                    Data.CurrentCell.Value=Row("CODE")
                    Data.BeginEdit(true)
                    Data.EndEdit

                    Rx+=1
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Save and print. It runs the same checks and save steps as Button1, but after a successful
    ''' save it refreshes the footer and prints instead of showing a message.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        EntryLines.drop(Data)
        if String.IsNullOrEmpty(txtNo.Text.Trim) Then
            MsgBox("Reference number is required", MsgBoxStyle.Exclamation)

            If txtNo.Enabled Then
                txtNo.Focus
            End If
        ElseIf Not recordexist(txtSpcode.Text.Trim, "SUPPLIER", "SPCODE") Then
            MsgBox("Invalid Supplier", MsgBoxStyle.Exclamation)
            txtSpcode.Focus
        ElseIf Not recordexist(cboTerms.Text.Trim, "TERMS", "CODE") Then
            MsgBox("Invalid Terms", MsgBoxStyle.Exclamation)
            cboTerms.Focus
        ElseIf Not recordexist(cboCompany.Text.Trim, "COMPANY", "IDNO") Then
            MsgBox("Invalid Deliver To value", MsgBoxStyle.Exclamation)
            cboCompany.Focus
        ElseIf haveBlankItem Then
            MsgBox("Incomplete data found on item", MsgBoxStyle.Exclamation)
            Data.Focus
        ELSEIf not Data.RowCount > 0 Then
            MsgBox("No purchase item found.", MsgBoxStyle.Exclamation)
            Data.Focus
        ElseIf recordIsPosted(txtNo.Text.ToString.ToUpper.Trim,"PURCHASES","INVOICE","POSTED","1") Then
            MsgBox("Unable to save, Purchase Order already posted.",MsgbOxStyle.Exclamation)
        Else
            if saveUpdateHead Then
                if saveItems then
                    Total
                    With frmPurchasePrint
                        .Visible = true
                        .BringToFront
                        .Print(txtNo.Text.ToString.Trim)
                    End With
                End if
            Else
                MsgBox("Error saving header",MsgbOxStyle.Exclamation)
            End If
        End if
        EntryLines.keep(Data)

    End Sub

    ''' <summary>
    ''' A blank or non-numeric entry becomes "0". An entry over the cap is reset to the cap itself
    ''' and focus is kept in the box; for example, with a cap of 10, typing 15 leaves "10".
    ''' </summary>
    Private Sub txtDisc1_LostFocus(sender As Object, e As EventArgs) Handles txtDisc1.LostFocus
        If txtDisc1.Text = "" or not isNumeric(txtDisc1.Text.Trim) then
            txtDisc1.Text = "0"
        ElseIf discount1 < Val(txtDisc1.text.Trim) then
            MsgBox("Exceeded allow discount",MsgBoxStyle.Exclamation)
            txtDisc1.Text = discount1
            txtDisc1.Focus
        End IF
    End Sub

    ''' <summary>
    ''' Same rule as txtDisc1, using the second-level cap.
    ''' </summary>
    Private Sub txtDisc2_LostFocus(sender As Object, e As EventArgs) Handles txtDisc2.LostFocus
        If txtDisc2.Text = "" or not isNumeric(txtDisc2.Text.Trim) then
            txtDisc2.Text = "0"
        ElseIf discount2 < Val(txtDisc2.Text.Trim) then
            MsgBox("Exceeded allow discount",MsgBoxStyle.Exclamation)
            txtDisc2.Text = discount2
            txtDisc2.Focus
        End IF
    End Sub

    ''' <summary>
    ''' Same rule as txtDisc1, using the third-level cap.
    ''' </summary>
    Private Sub txtDisc3_LostFocus(sender As Object, e As EventArgs) Handles txtDisc3.LostFocus
        If txtDisc3.Text = "" or not isNumeric(txtDisc3.Text.Trim) then
            txtDisc3.Text = "0"
        ElseIf discount3 < Val(txtDisc3.Text.Trim) then
            MsgBox("Exceeded allow discount",MsgBoxStyle.Exclamation)
            txtDisc3.Text = discount3
            txtDisc3.Focus
        End IF
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        applyHeadDiscount
    End Sub

    ''' <summary>
    ''' Copies the header percentages onto every line that has a product. Double.Parse throws on
    ''' non-numeric text and there is no Catch here, so this relies on the LostFocus handlers and
    ''' blankHead leaving numbers in the boxes.
    ''' </summary>
    private Sub applyHeadDiscount()
        Dim disc1 As Double = Double.Parse(txtDisc1.Text.ToString.Trim)
        Dim disc2 As Double = Double.Parse(txtDisc2.Text.ToString.Trim)
        Dim disc3 As Double = Double.Parse(txtDisc3.Text.ToString.Trim)

        ' The guard checks the grid's row count, but the loop walks table, and each table row is
        ' matched to the grid row at the same index.
        If not Data.Rows.Count > 0 Then
            Exit Sub
        Else
            Dim Rx As integer = 0
            For each Row as DataRow in table.Rows
                if Row("PCODE").ToString <> "" then
                    ' Each cell goes through BeginEdit and EndEdit so that CellEndEdit applies the
                    ' discount cap and recomputes TOTAL and NET for that line; the value goes in
                    ' before the cell opens, as Mono's grid commits the editor's text on EndEdit.
                    Data.CurrentCell = Data.Rows(Rx).Cells("DISCOUNT1")
                    Data.CurrentCell.Value=disc1
                    Data.BeginEdit(true)
                    Data.EndEdit


                    Data.CurrentCell = Data.Rows(Rx).Cells("DISCOUNT2")
                    Data.CurrentCell.Value=disc2
                    Data.BeginEdit(true)
                    Data.EndEdit

                    Data.CurrentCell = Data.Rows(Rx).Cells("DISCOUNT3")
                    Data.CurrentCell.Value=disc3
                    Data.BeginEdit(true)
                    Data.EndEdit
                End if

                ' Rx goes up for every table row, including rows that were skipped, so it always
                ' points at the grid row that matches the current table row.
                Rx +=1
            Next
        End If
    End Sub
    ''' <summary>
    ''' Every typed character is discarded, so the number can be filled by generation or loading but
    ''' not by typing.
    ''' </summary>
    Private Sub txtNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNo.KeyPress
        e.Handled = true
    End Sub

    ''' <summary>
    ''' Reads one cap for each discount level. They are read only here, at load, so a change to the
    ''' caps is not seen until the form is loaded again.
    ''' </summary>
    private Sub setDiscount()
        discount1 = GetMaxDiscount(2, 1)
        discount2 = GetMaxDiscount(2, 2)
        discount3 = GetMaxDiscount(2, 3)

    End Sub

    ''' <summary>
    ''' Deletion needs a stored order that is not yet posted, and the user must confirm.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If not recordexist(txtNo.Text.Trim.ToUpper,"PURCHASES","INVOICE") Then
            MsgBox("Purchase Order not found.",MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(txtNo.Text.ToString.ToUpper.Trim,"PURCHASES","INVOICE","POSTED","1") then
            MsgBox("Purchase Order already posted.",MsgBoxStyle.Exclamation)
        Else
            If MsgBox("Sure to delete Purchase Order?",MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                delete
            End If
        End IF
    End Sub

    ''' <summary>
    ''' After the delete call the form is reset to an empty header and reloaded lines. An exception
    ''' shows a message and leaves the form unchanged.
    ''' </summary>
    private sub delete()
        Try
            dao.deletePurchase(txtNo.Text.Trim.ToUpper)
            blankHead
            txtNo.Enabled = True
            LoadItem
            Total
        Catch ex As Exception
            MsgBox("Error deleting Purchase Order. "+ex.Message,MsgBoxStyle.Exclamation)
        End Try

    End sub

    Private Sub txtNo_TextChanged(sender As Object, e As EventArgs) Handles txtNo.TextChanged

    End Sub
End Class
