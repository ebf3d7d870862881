Public Class frmPurchaseAdjustment
    ''' <summary>
    ''' Becomes True once the shown reference has been loaded from or saved to PURCHASE_BOOK.
    ''' btnSave_Click branches on it to pick update1 over save. newUpdate and the no-row branch of
    ''' loadHeader set it back to False.
    ''' </summary>
    Dim updateMode As Boolean
    ''' <summary>
    ''' Set only through setPostMode. When True, initUI hides the editing buttons and the txtRef and
    ''' txtReceiving key handlers return at once, so the form becomes view-only.
    ''' </summary>
    Dim postedMode As Boolean
    ''' <summary>
    ''' The DataTable that loadItems binds to the grid. total and saveItem read the discount lines
    ''' from here, not from the grid rows, so it is replaced each time the reference's lines are
    ''' reloaded.
    ''' </summary>
    Dim table As DataTable
    Private Sub frmPurchaseAdjustment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sizing stays off: Mono's grid throws sizing new columns over the new-row line as it binds.
        data.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        ' Makes this form a child window of the main MDI form.
        Me.MdiParent = frmMain
        initUI()
        ' The term and company combos are filled before any header is loaded, because loadHeader,
        ' computeDueDate, save and update1 all read their bound rows.
        loadTerms()
        loadCompany()
        ' txtRef is still empty here, so the grid is bound to whatever discount lines the DAO
        ' returns for an empty reference.
        loadItems()
        With data
            ' DESCRIPTION is filled from the discount lookup in loadDiscountItem, so users cannot
            ' type it.
            .Columns("DESCRIPTION").ReadOnly = True
        End With

        ' Programmatic sort mode means clicking a column header no longer sorts the grid.
        For c As Integer = 0 To data.Columns.Count - 1
            data.Columns(c).SortMode = DataGridViewColumnSortMode.Programmatic
        Next
    End Sub
    ''' <summary>
    ''' Public switch for view-only mode; it reapplies button visibility at once, so callers need
    ''' not reload the form.
    ''' </summary>
    Sub setPostMode(postMode As Boolean)
        postedMode = postMode
        initUI()
    End Sub

    Private Sub initUI()
        ' The four editing buttons are shown or hidden together; btnList and btnExit stay visible
        ' in both modes.
        If postedMode Then
            btnSave.Visible = False
            btnDelete.Visible = False
            btnPost.Visible = False
            btnNew.Visible = False
        Else
            btnSave.Visible = True
            btnDelete.Visible = True
            btnPost.Visible = True
            btnNew.Visible = True
        End If
    End Sub

    Private Sub loadItems()
        Try
            Dim PB As New PurchaseBookDao
            ' The reference is trimmed and upper-cased to match how save and saveItem store it.
            ' Replacing table drops any grid edits not yet saved.
            table = PB.getPurhaseBookDiscounts(txtRef.Text.ToUpper().Trim)
            data.DataSource = table
            ' Called after every rebind; btnSave_Click pairs EntryLines.drop before writing with
            ' keep after.
            EntryLines.keep(data)
        Catch ex As Exception
            MsgBox(ex.Message.ToString + " :LoadItem", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub txtRef_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRef.KeyDown
        If postedMode Then
            Exit Sub
        End If
        Try
            ' Enter or Down on an empty box draws a new reference number and moves on to the
            ' receiving number. On a filled box, an unknown reference is treated as a new entry,
            ' while a known one loads the header, lines and totals in update mode.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                If txtRef.Text = "" Then
                    ' The table and column the number is drawn for are passed along with 1015,
                    ' which is used as it stands.
                    Dim RefNumber As String = ReferenceUtil.getReferenceNumber(1015, "PURCHASE_BOOK", "REFERENCE_NO")
                    txtRef.Text = RefNumber.Trim
                    txtReceiving.Focus()
                Else
                    If Not (recordexist(txtRef.Text.ToString().Trim, "PURCHASE_BOOK", "REFERENCE_NO")) Then
                        txtReceiving.Focus()

                    Else
                        loadHeader()
                        txtNo.Enabled = False
                        updateMode = True
                        ' Lines load after the header because total() reads txtTotal, which
                        ' loadHeader fills, and sums the rows loadItems binds.
                        loadItems()
                        total()
                    End If
                End If
            Else
                If e.KeyCode = Keys.Up Then
                    data.Focus()
                Else
                    ' Keys other than Enter, Down and Up are marked handled.
                    e.Handled = True
                End If
            End If

        Catch ex As Exception
            MsgBox("Error loading reference number. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub loadTerms()
        Dim objDao As New TermsDao
        ' The terms combo shows DESCRIPTION and holds CODE as its value; each bound row also
        ' carries DAYS, which computeDueDate, save and update1 read.
        Dim objResult = objDao.getAllTerms

        With cboTerm
            .Items.Clear()
            .DataSource = objResult
            .DisplayMember = "DESCRIPTION"
            .ValueMember = "CODE"
        End With
    End Sub
    Private Sub loadCompany()
        Dim objDao As New CompanyDao
        Dim objResult = objDao.getAllCompany

        ' IDNO is both display and value, so cboDelTo.Text is the same IDNO that btnSave_Click
        ' checks against COMPANY.
        With cboDelTo
            .DataSource = objResult
            .DisplayMember = "IDNO"
            .ValueMember = "IDNO"
        End With
    End Sub


    'TAB CONTROL 2
    Private Sub loadHeader()
        ' Copies the stored header into the controls, locks txtRef and enters update mode. With no
        ' matching row it resets every field to blanks, today or the first combo item, unlocks
        ' txtRef and leaves update mode.
        Dim objDao As New PurchaseBookDao
        Dim objResult = objDao.getPurchaseBookHeader(txtRef.Text.Trim.ToUpper)
        If objResult.Rows.Count > 0 Then
            txtRef.Text = objResult.Rows(0)("REFERENCE_NO").ToString.Trim
            ' Each date column is checked for DBNull before assignment, since a DateTimePicker
            ' cannot hold a null. On null the picker keeps its previous value.
            If Not objResult.Rows(0).IsNull("INVDATE") Then
                dtInv.Value = objResult.Rows(0)("INVDATE")
            End If
            txtReceiving.Text = objResult.Rows(0)("RECEIVING_NO").ToString.Trim
            If Not objResult.Rows(0).IsNull("RECEIVING_DATE") Then
                dtReceive.Value = objResult.Rows(0)("RECEIVING_DATE")
            End If
            txtSupplierCode.Text = objResult.Rows(0)("SPCODE").ToString.Trim
            txtSupplierName.Text = objResult.Rows(0)("SPNAME").ToString.Trim
            txtSpInvoice.Text = objResult.Rows(0)("SP_INVOICE").ToString.Trim
            If Not objResult.Rows(0).IsNull("SP_INVOICE_DATE") Then
                dtSpInvDate.Value = objResult.Rows(0)("SP_INVOICE_DATE")
            End If
            ' Terms are matched by CODE. A change of index fires SelectedIndexChanged, which
            ' recomputes the due date from the receiving date set above; the stored DUE_DATE below
            ' then overwrites that result when present.
            cboTerm.SelectedValue = objResult.Rows(0)("TERMS").ToString.Trim
            txtPO.Text = objResult.Rows(0)("PONO").ToString.Trim
            If Not objResult.Rows(0).IsNull("PODATE") Then
                dtPODate.Value = objResult.Rows(0)("PODATE")
            End If
            txtRemark.Text = objResult.Rows(0)("REMARKS")
            If Not objResult.Rows(0).IsNull("DUE_DATE") Then
                dtDueDate.Value = objResult.Rows(0)("DUE_DATE")
            End If
            cboDelTo.SelectedValue = objResult.Rows(0)("DELIVER_TO").ToString.Trim
            ' Stored totals are shown with thousands separators, e.g. 1234.5 becomes "1,234.50";
            ' Double.Parse later reads them back in the current culture.
            txtTotal.Text = Format(objResult.Rows(0)("AMOUNT"), "#,##0.00")
            txtDiscount.Text = Format(objResult.Rows(0)("DISCOUNT_TOTAL"), "#,##0.00")
            txtPayable.Text = Format(objResult.Rows(0)("PAYABLE"), "#,##0.00")
            txtRef.Enabled = False
            updateMode = True
            data.Focus()
        Else
            txtReceiving.Text = ""
            dtReceive.Value = Now
            dtInv.Value = Now
            txtPO.Text = ""
            dtPODate.Value = Now
            txtSupplierCode.Text = ""
            txtSupplierName.Text = ""
            txtSpInvoice.Text = ""
            dtSpInvDate.Value = Now
            dtDueDate.Value = Now
            ' Setting index 0 fires computeDueDate, which then counts from the receiving date just
            ' reset to Now.
            cboTerm.SelectedIndex = 0
            txtTotal.Text = Format(0, "#,##0.00")
            txtDiscount.Text = Format(0, "#,##0.00")
            txtPayable.Text = Format(0, "#,##0.00")
            txtRemark.Text = ""
            cboDelTo.SelectedIndex = 0
            txtRef.Enabled = True
            updateMode = False
        End If
    End Sub
    Private Sub txtRef_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRef.KeyPress
        ' Every typed character is suppressed, so text reaches this box only from code: the
        ' reference generator, loadHeader, loadFromList or newUpdate.
        e.Handled = True
    End Sub

    Private Sub txtReceiving_KeyDown(sender As Object, e As KeyEventArgs) Handles txtReceiving.KeyDown
        If postedMode Then
            Exit Sub
        End If
        Try
            ' Enter, Down or Tab looks up the receiving record; Up goes back to the reference box.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Tab Then
                loadReceiving()
            Else
                If e.KeyCode = Keys.Up Then
                    txtRef.Focus()
                Else
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            MsgBox("Error loading receiving record number. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub loadReceiving()
        Dim objDao As New ReceivingDao
        ' The receiving number is passed twice. With no row, the header fields are cleared.
        ' Otherwise the PO, supplier, dates and total are copied in. Either way the due date and
        ' payable are recomputed.
        Dim objResult = objDao.getReceivingPurchaseBook(txtReceiving.Text.Trim, txtReceiving.Text.Trim)
        If objResult.Rows.Count <= 0 Then
            MsgBox("Receiving number not found. Or record is not posted", MsgBoxStyle.Exclamation)
            txtReceiving.Text = ""
            dtReceive.Value = Now
            dtInv.Value = Now
            txtPO.Text = ""
            dtPODate.Value = Now
            txtSupplierCode.Text = ""
            txtSupplierName.Text = ""
            txtSpInvoice.Text = ""
            dtSpInvDate.Value = Now
            dtDueDate.Value = Now
            cboTerm.SelectedIndex = 0
            txtTotal.Text = Format(0, "#,##0.00")
            txtDiscount.Text = Format(0, "#,##0.00")
        Else
            ' The invoice date is reset to today on every lookup, not taken from the record.
            dtInv.Value = Now
            txtPO.Text = objResult.Rows(0)("PONO").ToString.Trim
            If Not objResult.Rows(0).IsNull("PODATE") Then
                dtPODate.Value = objResult.Rows(0)("PODATE")
            End If
            txtSupplierCode.Text = objResult.Rows(0)("SPCODE").ToString.Trim
            txtSupplierName.Text = objResult.Rows(0)("SPNAME").ToString.Trim
            ' The receiving record's SONO and SODATE fill the supplier-invoice fields. Its INVDATE
            ' becomes the receiving date that computeDueDate counts from.
            txtSpInvoice.Text = objResult.Rows(0)("SONO").ToString.Trim
            If Not objResult.Rows(0).IsNull("SODATE") Then
                dtSpInvDate.Value = objResult.Rows(0)("SODATE")
            End If
            If Not objResult.Rows(0).IsNull("INVDATE") Then
                dtReceive.Value = objResult.Rows(0)("INVDATE")
            End If
            txtTotal.Text = Format(objResult.Rows(0)("TOTAL_AMOUNT"), "#,##0.00")
            ' Set after dtReceive so that a term change recomputes from the new receiving date.
            ' computeDueDate below still covers the case where the term index does not change.
            cboTerm.SelectedValue = objResult.Rows(0)("TERM").ToString.Trim
            cboTerm.Focus()
        End If
        computeDueDate()
        ' Payable becomes total minus the discount already shown; the discount lines are not
        ' re-summed here.
        computeTotal()

    End Sub

    Private Sub computeDueDate()
        ' Due date = receiving date + the selected term's DAYS; e.g. a receiving date of 1 March
        ' with a 30-day term gives 31 March.
        Dim drv As DataRowView = DirectCast(cboTerm.SelectedItem, DataRowView)

        ' DAYS comes out as Object and is converted by late binding when passed to AddDays.
        Dim days As Object = drv("DAYS")
        dtDueDate.Value = dtReceive.Value.AddDays(days)
    End Sub

    Private Sub testSelected()
        Dim drv As DataRowView = DirectCast(cboTerm.SelectedItem, DataRowView)

        Dim id As String = drv("ID").ToString
        dtReceive.Value = Now
    End Sub


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Checks run in order: required fields, then the posted receiving record, then uniqueness
        ' of the receiving and supplier-invoice numbers, then term and delivery lookups. The first
        ' failure shows a message and returns before any database write.
        If String.IsNullOrEmpty(txtRef.Text.Trim) Then
            MsgBox("Reference number is required", MsgBoxStyle.Exclamation)
            Return
        End If
        If String.IsNullOrEmpty(txtReceiving.Text.Trim) Then
            MsgBox("Receiving number is required", MsgBoxStyle.Exclamation)
            Return
        End If
        If String.IsNullOrEmpty(txtSpInvoice.Text.Trim) Then
            MsgBox("Supplier Invoice number is required", MsgBoxStyle.Exclamation)
            Return
        End If
        ' The receiving number is checked under RECEIVING.INVOICE against a POSTED value of "1".
        If Not (recordIsPosted(txtReceiving.Text.Trim, "RECEIVING", "INVOICE", "POSTED", "1")) Then
            MsgBox("Receiving number not found. Or record is not posted", MsgBoxStyle.Exclamation)
            Return
        End If
        ' The current reference and its column are passed too, so the in-use test is made relative
        ' to this document's REFERENCE_NO.
        If recordInUsed(txtReceiving.Text.Trim, "PURCHASE_BOOK", "RECEIVING_NO", txtRef.Text.Trim, "REFERENCE_NO") Then
            MsgBox("Receiving number already use", MsgBoxStyle.Exclamation)
            Return
        End If
        If recordInUsed(txtSpInvoice.Text.Trim, "PURCHASE_BOOK", "SP_INVOICE", txtRef.Text.Trim, "REFERENCE_NO") Then
            MsgBox("Supplier invoice number already use", MsgBoxStyle.Exclamation)
            Return
        End If
        ' Terms are validated by the displayed DESCRIPTION text, while save stores the selected
        ' CODE.
        If Not (recordexist(cboTerm.Text.Trim, "TERMS", "DESCRIPTION")) Then
            MsgBox("Invalid terms", MsgBoxStyle.Exclamation)
            Return
        End If
        If Not (recordexist(cboDelTo.Text.Trim, "COMPANY", "IDNO")) Then
            MsgBox("Invalid delever to", MsgBoxStyle.Exclamation)
            Return
        End If

        ' In update mode the reference must already exist; in new mode it must not, so a new entry
        ' cannot overwrite an existing book.
        If updateMode Then
            If Not (recordexist(txtRef.Text.Trim, "PURCHASE_BOOK", "REFERENCE_NO")) Then
                MsgBox("Record do not exist for update", MsgBoxStyle.Exclamation)
                Return
            End If
            ' drop and total() settle the lines before writing, so the header's discount and
            ' payable match the grid. total also calls table.AcceptChanges.
            EntryLines.drop(data)
            total()
            update1()
        Else

            If (recordexist(txtRef.Text.Trim, "PURCHASE_BOOK", "REFERENCE_NO")) Then
                MsgBox("Reference number already exist", MsgBoxStyle.Exclamation)
                Return
            End If
            EntryLines.drop(data)
            total()
            save()
        End If
        ' Runs after either branch, including when save or update1 reported an error, since both
        ' catch their own exceptions.
        EntryLines.keep(data)
    End Sub

    Private Sub cboTerm_KeyDown(sender As Object, e As KeyEventArgs) Handles cboTerm.KeyDown
        ' Tab moves focus explicitly through the chain: term, supplier invoice, its date,
        ' deliver-to, due date, grid.
        If e.KeyCode = Keys.Tab Then
            txtSpInvoice.Focus()
            Return
        End If
    End Sub

    Private Sub cboTerm_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTerm.SelectedIndexChanged
        ' Any term change, by the user or by code setting SelectedValue or SelectedIndex,
        ' recomputes the due date.
        computeDueDate()
    End Sub

    Private Sub txtSpInvoice_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSpInvoice.KeyDown
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Down Then
            dtSpInvDate.Focus()
        Else
            If e.KeyCode = Keys.Up Then
                cboTerm.Focus()
            End If
        End If
    End Sub

    Private Sub dtSpInvDate_KeyDown(sender As Object, e As KeyEventArgs) Handles dtSpInvDate.KeyDown
        If e.KeyCode = Keys.Tab Then
            cboDelTo.Focus()
            Return
        End If
    End Sub


    Private Sub cboDelTo_KeyDown(sender As Object, e As KeyEventArgs) Handles cboDelTo.KeyDown
        If e.KeyCode = Keys.Tab Then
            dtDueDate.Focus()
            Return
        End If
    End Sub
    Private Sub dtDueDate_KeyDown(sender As Object, e As KeyEventArgs) Handles dtDueDate.KeyDown
        If e.KeyCode = Keys.Tab Then
            data.Focus()
            Return
        End If
    End Sub

    Private Sub data_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles data.CellEndEdit
        Try
            ' A known code fills the line and computes its amounts; an unknown code blanks the
            ' line and opens the search. Editing RATE zeroes AMOUNT and the reverse, so
            ' computeLineAmount derives the other from whichever is non-zero.
            Select Case e.ColumnIndex
                Case data.Columns("CODE").Index
                    If recordexist(data.CurrentCell.Value.ToString.Trim.ToUpper, "DISCOUNT", "CODE") Then
                        loadDiscountItem()
                        computeLineAmount()
                    Else
                        blankItem()
                        searchForDiscount()
                    End If
                Case data.Columns("RATE").Index
                    data(data.Columns("AMOUNT").Index, data.CurrentCell.RowIndex).Value = 0
                    computeLineAmount()
                Case data.Columns("AMOUNT").Index
                    data(data.Columns("RATE").Index, data.CurrentCell.RowIndex).Value = 0
                    computeLineAmount()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub computeTotal()
        ' Blank boxes count as zero. Payable = total − discount, e.g. "1,000.00" − "150.00" gives
        ' "850.00"; Double.Parse accepts the separators Format wrote.
        If String.IsNullOrEmpty(txtTotal.Text.Trim) Then
            txtTotal.Text = Format(0, "#,##0.00")
        End If
        If String.IsNullOrEmpty(txtDiscount.Text.Trim) Then
            txtDiscount.Text = Format(0, "#,##0.00")
        End If
        Dim Payable As Object = Double.Parse(txtTotal.Text.Trim) - Double.Parse(txtDiscount.Text.Trim)
        txtPayable.Text = Format(Payable, "#,##0.00")
    End Sub

    Private Sub save()
        Try
            Dim objDao As New PurchaseBookDao
            ' Reads CODE and DAYS from the selected term row and IDNO from the delivery row. Dates
            ' are passed as the pickers' display text, and two literal zeros fill their argument
            ' positions.
            Dim drv As DataRowView = DirectCast(cboTerm.SelectedItem, DataRowView)
            Dim terms As String = drv("CODE").ToString
            Dim days As Integer = drv("DAYS").ToString
            Dim drv1 As DataRowView = DirectCast(cboDelTo.SelectedItem, DataRowView)
            Dim deliverto As String = drv1("IDNO").ToString

            objDao.savePurchaseBook(txtRef.Text.Trim.ToUpper, dtInv.Text, txtReceiving.Text.Trim.ToUpper, txtSupplierCode.Text.Trim.ToUpper, txtSupplierName.Text.Trim.ToUpper,
                                    terms.Trim.ToUpper, days, txtSpInvoice.Text.Trim.ToUpper, dtSpInvDate.Text, dtDueDate.Text,
                                    deliverto, txtRemark.Text.Trim.ToUpper, Double.Parse(txtTotal.Text.Trim), Double.Parse(txtDiscount.Text.Trim), 0, Double.Parse(txtPayable.Text.Trim), 0, dtReceive.Text)
            ' Lines are rewritten only after the header write succeeds; a header exception skips
            ' the line save.
            saveItem()
            ' Switching to update mode makes the next save an update of this same reference.
            updateMode = True
            txtRef.Enabled = False
            MsgBox("Record save")
        Catch ex As Exception
            MsgBox("Error saving purchase book header. " & ex.Message)
        End Try
    End Sub

    Private Sub update1()
        Try
            Dim objDao As New PurchaseBookDao
            Dim drv As DataRowView = DirectCast(cboTerm.SelectedItem, DataRowView)
            Dim terms As String = drv("CODE").ToString
            Dim days As Integer = drv("DAYS").ToString
            Dim drv1 As DataRowView = DirectCast(cboDelTo.SelectedItem, DataRowView)
            Dim deliverto As String = drv1("IDNO").ToString

            ' Same arguments as save but updates the existing header; the lines are then rewritten
            ' the same way.
            objDao.updatePurchaseBook(txtRef.Text.Trim.ToUpper, dtInv.Text, txtReceiving.Text.Trim.ToUpper, txtSupplierCode.Text.Trim.ToUpper, txtSupplierName.Text.Trim.ToUpper,
                                    terms.Trim.ToUpper, days, txtSpInvoice.Text.Trim.ToUpper, dtSpInvDate.Text, dtDueDate.Text,
                                    deliverto, txtRemark.Text.Trim.ToUpper, Double.Parse(txtTotal.Text.Trim), Double.Parse(txtDiscount.Text.Trim), 0, Double.Parse(txtPayable.Text.Trim), 0, dtReceive.Text)
            saveItem()
            updateMode = True
            txtRef.Enabled = False
            MsgBox("Record updated")
        Catch ex As Exception
            MsgBox("Error saving purchase book header. " & ex.Message)
        End Try
    End Sub
    Private Sub saveItem()
        Try
            Dim objDaoItem As New PurchaseBookDao
            ' Lines are replaced wholesale: every stored line for the reference is deleted, then
            ' each row of table is inserted.
            objDaoItem.deletePurchaseBookDiscounts(txtRef.Text.Trim)
            Dim LineNo = 1
            ' Line numbers restart at 1 in table order, e.g. three rows get 1, 2 and 3 whatever
            ' they were before. total() has already called AcceptChanges, so rows deleted in the
            ' grid are gone from table.Rows.
            For Each r As DataRow In table.Rows
                objDaoItem.savePurchaseBookDiscount(txtRef.Text.Trim.ToUpper, LineNo, r("code").ToString.Trim.ToUpper,
                                                    r("DESCRIPTION").ToString.Trim.ToUpper, r("RATE"), r("AMOUNT"), r("REMARKS").ToString.Trim.ToUpper)
                LineNo += 1
            Next
        Catch ex As Exception
            MsgBox("Error saving item. " & ex.Message.Trim, MsgBoxStyle.Critical)
        End Try
    End Sub

    'ITEM

    ''initialize 

    Private Sub blankItem()
        ' Clears the current grid row. RATE and AMOUNT are written as "0.00" text, which
        ' computeLineAmount's Double.Parse can read.
        With data
            .Item(data.Columns("CODE").Index, data.CurrentCell.RowIndex).Value = ""
            .Item(data.Columns("DESCRIPTION").Index, data.CurrentCell.RowIndex).Value = ""
            .Item(data.Columns("RATE").Index, data.CurrentCell.RowIndex).Value = Format(0, "#,##0.00")
            .Item(data.Columns("AMOUNT").Index, data.CurrentCell.RowIndex).Value = Format(0, "#,##0.00")
            .Item(data.Columns("REMARKS").Index, data.CurrentCell.RowIndex).Value = ""
        End With
    End Sub

    Private Sub loadDiscountItem()
        Try
            Dim objDao As New DiscountDao
            ' Uses the code in the current cell, so CurrentCell must still be on the edited row. A
            ' hit fills code, description, default rate and amount and clears remarks; a miss
            ' warns and blanks the row.
            Dim objResult = objDao.getDiscount(data.CurrentCell.Value.ToString.Trim.ToUpper)

            If objResult.Rows.Count > 0 Then
                With data
                    .Item(data.Columns("CODE").Index, data.CurrentCell.RowIndex).Value = objResult.Rows(0)("CODE").ToString.Trim.ToUpper
                    .Item(data.Columns("DESCRIPTION").Index, data.CurrentCell.RowIndex).Value = objResult.Rows(0)("DESCRIPTION").ToString.Trim.ToUpper
                    .Item(data.Columns("RATE").Index, data.CurrentCell.RowIndex).Value = objResult.Rows(0)("DEFAULT_RATE")
                    .Item(data.Columns("AMOUNT").Index, data.CurrentCell.RowIndex).Value = objResult.Rows(0)("DEFAULT_AMOUNT")
                    .Item(data.Columns("REMARKS").Index, data.CurrentCell.RowIndex).Value = ""
                End With
            Else
                MsgBox("Product code not found", MsgBoxStyle.Exclamation)
                blankItem()
            End If
        Catch ex As Exception
            MsgBox("Error loading product. " & ex.Message.ToString, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub computeLineAmount()
        ' An empty code blanks the line instead of computing it.
        If String.IsNullOrEmpty(data(data.Columns("CODE").Index, data.CurrentCell.RowIndex).Value) Then
            blankItem()
        Else
            Dim discountRate As Double = Double.Parse(data(data.Columns("RATE").Index, data.CurrentCell.RowIndex).Value)
            Dim discountAmount As Double = Double.Parse(data(data.Columns("AMOUNT").Index, data.CurrentCell.RowIndex).Value)

            ' The base is the header total, not the sum of other lines.
            Dim totalAmount As Double = Double.Parse(txtTotal.Text.Trim)

            ' Rate takes precedence. With total 2,000 and rate 5, the amount is 100.00; with rate
            ' 0 and amount 150, the rate becomes 7.50. Both are written with two decimals and no
            ' separator.
            If discountRate > 0 Then
                discountAmount = totalAmount * (discountRate * 0.01)
            Else
                If discountAmount > 0 Then
                    discountRate = (discountAmount / totalAmount) * 100
                End If
            End If
            data(data.Columns("RATE").Index, data.CurrentCell.RowIndex).Value = Format(discountRate, "##0.00")
            data(data.Columns("AMOUNT").Index, data.CurrentCell.RowIndex).Value = Format(discountAmount, "##0.00")
        End If
    End Sub


    Private Sub total()
        ' Commits pending row edits so the loop sees only current, non-deleted rows.
        table.AcceptChanges()
        Try
            Dim total As Object = 0
            Dim lineAmount As Double
            For Each r As DataRow In table.Rows
                lineAmount = 0
                ' Val turns a non-numeric cell into 0. With lines of 100 and 50.25 against a total
                ' of 1,000, the discount is 150.25 and payable 849.75.
                lineAmount = Val(r("AMOUNT").ToString)
                total = total + lineAmount
            Next
            Dim total_amount As Double = Double.Parse(txtTotal.Text.Trim)
            txtDiscount.Text = Format(total, "#,##0.00")
            txtPayable.Text = Format(total_amount - total, "#,##0.00")
        Catch ex As Exception
            MsgBox("Error displaying total. " & ex.Message.ToString)
        End Try

    End Sub

    Private Sub searchForDiscount()
        ' Opens the discount search modally, passing "PURCHASE_BOOK" as it stands. The picked code
        ' comes back through loadDiscountSearch.
        With frmDiscountSearch
            .setModee("PURCHASE_BOOK")
            .ShowDialog()
        End With
    End Sub
    Sub loadDiscountSearch(code As String)
        ' Public callback for the search form: writes the picked code into the current row's CODE,
        ' then fills and computes the line as CellEndEdit does.
        data(data.Columns("CODE").Index, data.CurrentCell.RowIndex).Value = code
        loadDiscountItem()
        computeLineAmount()
    End Sub
    Private Sub data_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles data.DataError
        MsgBox("Data type error, (ex. field require no but text is supplied)", MsgBoxStyle.Exclamation)
    End Sub

    Protected Sub DataGrid_Handle_KeyPress(ByVal sender As Object, ByVal e As  _
                   KeyPressEventArgs)

        ' In RATE and AMOUNT cells letters are suppressed; digits, separators and signs pass.
        ' Other columns accept any character.
        Select Case data.CurrentCell.ColumnIndex

            Case data.Columns("RATE").Index,
                 data.Columns("AMOUNT").Index

                If (Char.IsLetter(e.KeyChar)) Then
                    e.Handled = True
                Else
                    e.Handled = False
                End If

            Case Else
                '-- the rest of the columns can have letters and digits

        End Select

    End Sub

    Private Sub data_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles data.EditingControlShowing
        Dim edt As Control = e.Control
        ' Attaches the key filter to the editing control whenever a cell enters edit mode.
        AddHandler edt.KeyPress, AddressOf DataGrid_Handle_KeyPress
    End Sub

    Private Sub data_KeyDown(sender As Object, e As KeyEventArgs) Handles data.KeyDown
        ' Up on the first row returns to the reference box; F1 in the CODE column opens the
        ' discount search.
        If e.KeyCode = Keys.Up Then
            If data.CurrentCell.RowIndex = 0 Then
                txtRef.Focus()
            End If
        Else
            If e.KeyCode = Keys.F1 Then
                If data.CurrentCell.ColumnIndex = data.Columns("CODE").Index Then
                    searchForDiscount()
                End If
            End If
        End If
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Deletion needs an existing, unposted reference and an OK confirmation.
        If Not (recordexist(txtRef.Text.Trim.ToUpper, "PURCHASE_BOOK", "REFERENCE_NO")) Then
            MsgBox("Record do not exist for deletion", MsgBoxStyle.Exclamation)
            Return
        End If
        If (recordIsPosted(txtRef.Text.Trim.ToUpper, "PURCHASE_BOOK", "REFERENCE_NO", "POSTED", "1")) Then
            MsgBox("Record already posted", MsgBoxStyle.Exclamation)
            Return
        End If
        If MsgBox("Sure to delete the record", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            delete()
        End If
    End Sub
    Private Sub delete()
        Dim objDao As New PurchaseBookDao
        Try
            ' The header is removed, then its lines. The grid is reloaded for an empty reference,
            ' but the other header fields are left as they were.
            objDao.deletePurchaseBook(txtRef.Text.Trim.ToString)
            objDao.deletePurchaseBookDiscounts(txtRef.Text.Trim.ToString)
            txtRef.Text = ""
            loadItems()
            MsgBox("Record delete", MsgBoxStyle.Exclamation)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub btnList_Click(sender As Object, e As EventArgs) Handles btnList.Click
        ' Shows the list form in the same post mode.
        With frmPurchaseAdjustmentList
            .setPostMode(postedMode)
            .Visible = True
            .BringToFront()

        End With
    End Sub
    Public Sub loadFromList(reference As String)
        ' Public entry from the list form. It follows the same order as txtRef_KeyDown: loadHeader
        ' sets update mode when the row is found, then the lines load and totals are recomputed.
        txtRef.Text = reference
        loadHeader()
        loadItems()
        total()
    End Sub
    Public Sub newUpdate()
        ' Clearing txtRef first makes loadHeader find no row and reset every field; loadItems then
        ' rebinds the grid for an empty reference.
        txtRef.Text = ""
        txtRef.Enabled = True
        loadHeader()
        loadItems()
        updateMode = False
        txtRef.Focus()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        newUpdate()
    End Sub

    Private Sub btnPost_Click(sender As Object, e As EventArgs) Handles btnPost.Click
        ' Opens the summary form in the same post mode and loads it with this document's supplier
        ' code and invoice date.
        With frmPurchaseAdjustmentSummary
            .setPostMode(postedMode)
            .Visible = True
            .BringToFront()
            .loadFromList(txtSupplierCode.Text.Trim, dtInv.Value)

        End With
    End Sub

    Private Sub txtRef_TextChanged(sender As Object, e As EventArgs) Handles txtRef.TextChanged

    End Sub

End Class
