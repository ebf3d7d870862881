''' <summary>
''' Windows form for entering, saving, printing, posting and reopening supplier adjustments. Each
''' adjustment has a header (reference number and supplier) and grid lines, each with an adjustment
''' code, a debit or credit type, an amount and document details. The reference can't be typed by
''' hand: key handling either issues a new number or loads a stored header and its lines into the
''' DataTable bound to the grid. Saving replaces every stored line for the reference inside one
''' transaction, and the save, delete, print and Button7 actions first check the reference against
''' the database. A post-mode flag, set before the form loads, swaps the editing buttons for reopen
''' and single-line delete and shows each line's record id and voucher number.
''' </summary>
Public Class frmSupplierAdjustment

    ''' <summary>
    ''' True once the reference is known to be stored. Button1 and Button9 then demand that the
    ''' record exists, instead of demanding that it does not.
    ''' </summary>
    Private updateMode As Boolean
    ''' <summary>
    ''' Set through setPosteMode before the form is shown, because Load, loadHeader and loadItems
    ''' read it for the button set and column visibility.
    ''' </summary>
    Private postMode As Boolean
    Private supplierDao As New SupplierDao
    Private dao As New SupplierAdjustmentDao
    Private typeDao As New SupplierAdjustmentTypeDao
    ''' <summary>
    ''' The grid's bound lines, replaced on each loadItems. save, validateData, total and
    ''' itemHasVoucher all read this same instance, so they see only the reference last loaded.
    ''' </summary>
    Private table As DataTable
    ''' <summary>
    ''' Holds ADJUSTMENTS or the stored SOURCE of a loaded header; save passes the literal
    ''' ADJUSTMENTS whatever this holds.
    ''' </summary>
    Private source As String
    Private userDao As UserDao = New UserDao

    Public Sub setPosteMode(mPostMode As Boolean)
        Me.postMode = mPostMode
    End Sub

    Private Sub frmSupplierAdjustment_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Sizing stays off: Mono's grid sizes each new column over the new-row line before that line
        ' has the column's cell, and throws, each time it binds.
        Data.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        source = "ADJUSTMENTS"
        Me.MdiParent = frmMain
        initUI()
        Call loadItems()

        ' This must follow loadItems, because binding the table is what creates the DESCRIPTION
        ' column.
        With Me.Data
            .Columns("DESCRIPTION").ReadOnly = True
        End With
    End Sub

    Private Sub initUI()
        ' Post mode shows only reopen (Button8) and single-line delete. Edit mode shows save,
        ' delete, post-print, new and save-and-print instead.
        If postMode Then
            Me.Button8.Visible = True
            Me.BTN_DELETE_SELECTED.Visible = True
            Me.Button1.Visible = False
            Me.Button2.Visible = False
            Me.Button7.Visible = False
            Me.Button5.Visible = False
            Me.Button9.Visible = False
        Else
            Me.Button8.Visible = False
            Me.BTN_DELETE_SELECTED.Visible = False
            Me.Button1.Visible = True
            Me.Button2.Visible = True
            Me.Button7.Visible = True
            Me.Button5.Visible = True
            Me.Button9.Visible = True
        End If
    End Sub

    Private Sub txtRef_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRef.KeyDown
        ' In post mode the reference can't be issued or switched from the keyboard.
        If postMode Then
            Exit Sub
        End If
        Try
            If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
                ' An empty box gets a fresh number from ReferenceUtil. A number not yet stored
                ' moves focus on to the supplier. A stored number loads its header and lines and
                ' locks the box for update.
                If txtRef.Text = "" Then
                    Dim newRefNumber As String = ReferenceUtil.getReferenceNumber(1016, "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO")
                    txtRef.Text = newRefNumber.Trim
                    txtSpcode.Focus()
                Else
                    If Not recordexist(txtRef.Text.ToString.Trim, "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO") Then
                        txtSpcode.Focus()
                    Else
                        Call loadHeader()
                        txtRef.Enabled = False
                        Me.updateMode = True
                        Call loadItems()
                    End If
                End If

            ElseIf (e.KeyCode = Keys.Up) Then
                Me.Data.Focus()
            Else
                ' Every other key is swallowed here; together with txtRef_KeyPress, this means the
                ' box can't be typed into.
                e.Handled = True
            End If

        Catch ex As Exception
            MsgBox("Error loading reference number. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub searchSupplier()
        With frmSupplierSearch
            .txtModule.Text = "SUPPLIER_ADJUSTMENTS"
            .ShowDialog()
        End With
    End Sub

    Private Sub loadSupplier()
        ' An empty code opens the supplier search. An unknown code clears both boxes before
        ' searching, so a stale name never sits beside a bad code.
        If String.IsNullOrEmpty(Me.txtSpcode.Text.Trim) Then
            Call searchSupplier()
        Else
            Dim table As DataTable = supplierDao.getSupplier(Me.txtSpcode.Text.Trim)
            If table.Rows.Count > 0 Then
                Me.txtSpcode.Text = table.Rows(0).Item("SPCODE").ToString.Trim.ToUpper
                Me.txtSpname.Text = table.Rows(0).Item("SPNAME").ToString.Trim.ToUpper
                Me.invDate.Focus()
            Else
                Me.txtSpcode.Text = ""
                Me.txtSpname.Text = ""
                Call searchSupplier()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entry point for a caller that already has a supplier code. It still goes through the lookup,
    ''' so an unknown code falls back to the search dialog.
    ''' </summary>
    Public Sub loadSupplierFromList(mSpcode As String)
        Me.txtSpcode.Text = mSpcode
        Call loadSupplier()
    End Sub

    Private Sub txtSpcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSpcode.KeyDown
        If postMode Then
            Exit Sub
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            Call loadSupplier()
        End If
    End Sub

    Private Sub loadHeader()
        Dim table As DataTable = dao.getAdjustmentHeader(txtRef.Text.Trim())
        ' No header row means a new reference: the supplier is cleared and the form returns to
        ' insert mode. Otherwise the stored values fill the header and the box is locked.
        If table.Rows.Count <= 0 Then
            Me.txtSpcode.Text = ""
            Me.txtSpname.Text = ""

            Me.txtRef.Enabled = True
            Me.updateMode = False
            Me.source = "ADJUSTMENTS"
        Else
            Me.txtRef.Text = table.Rows(0).Item("REFERENCE_NO").ToString.Trim
            Me.txtSpcode.Text = table.Rows(0).Item("SPCODE").ToString.Trim
            Me.txtSpname.Text = table.Rows(0).Item("SPNAME").ToString.Trim
            Me.source = table.Rows(0).Item("SOURCE").ToString.Trim

            Me.txtRef.Enabled = False
            Me.updateMode = True

            Me.Data.Focus()
        End If
        ' Runs on both branches so the buttons match postMode after each header load.
        initUI()
    End Sub

    Private Sub loadItems()
        Try
            ' The whole table is replaced, so any unsaved grid edits are discarded.
            table = dao.getAdjustmentItems(Me.txtRef.Text.Trim.ToUpper)
            Me.Data.DataSource = table
            ' Called after every rebind and after each save attempt, so the grid again offers its
            ' blank entry line.
            EntryLines.keep(Me.Data)
            ' RECORD_ID and VOUCHER_NO appear only in post mode, where single-line delete reads
            ' them from the current row.
            Me.Data.Columns("RECORD_ID").Visible = postMode
            Me.Data.Columns("VOUCHER_NO").Visible = postMode
        Catch ex As Exception
            MsgBox(ex.Message.ToString & " :LoadItem", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Data_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellEndEdit
        Try
            Dim col As Integer = e.ColumnIndex

            ' A CODE that exists in SUPPLIER_ADJUSTMENTS_TYPE fills the row; any other value
            ' blanks the row and opens the type search.
            If (col = Me.Data.Columns("CODE").Index) Then
                If recordexist(Me.Data.CurrentCell.Value.ToString.Trim.ToUpper, "SUPPLIER_ADJUSTMENTS_TYPE", "CODE") Then
                    Call loadLineItem()
                Else
                    Call blankItem()
                    Call searchAdjustment()
                End If
            ElseIf (col = Me.Data.Columns("TYPE").Index) Then
                If String.IsNullOrEmpty(Me.Data.CurrentCell.Value.ToString.Trim) Then
                    Me.Data.CurrentCell.Value = "DEBIT"
                ElseIf Me.Data.CurrentCell.Value.ToString.Trim = "C" Then
                    Me.Data.CurrentCell.Value = "CREDIT"
                ElseIf Me.Data.CurrentCell.Value.ToString.Trim = "D" Then
                    Me.Data.CurrentCell.Value = "DEBIT"
                ElseIf Not recordexist(Me.Data.CurrentCell.Value.ToString.Trim.ToUpper, "ADJ_TYPE", "ADJTYPENO") Then
                    MsgBox("Invalid adjustment type. Type C for CREDIT or D for DEBIT", MsgBoxStyle.Exclamation)
                    Me.Data.CurrentCell.Value = "DEBIT"
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub loadLineItem()
        Try
            Dim adjTable As DataTable = typeDao.getAdjustmentType(Me.Data.CurrentCell.Value.ToString.Trim.ToUpper)
            If adjTable.Rows.Count > 0 Then
                With Me.Data
                    ' Every write goes to the current row, so CurrentCell must stay on the line
                    ' being filled.
                    .Item(Me.Data.Columns("CODE").Index, Me.Data.CurrentCell.RowIndex).Value = adjTable.Rows(0).Item("CODE").ToString.Trim.ToUpper
                    .Item(Me.Data.Columns("DESCRIPTION").Index, Me.Data.CurrentCell.RowIndex).Value = adjTable.Rows(0).Item("DESCRIPTION").ToString.Trim.ToUpper
                    ' An existing amount is kept when the code changes; only an empty one becomes
                    ' 0. TYPE, however, is always reset to DEBIT.
                    If .Item(Me.Data.Columns("AMOUNT").Index, Me.Data.CurrentCell.RowIndex).Value.ToString = "" Then
                        .Item(Me.Data.Columns("AMOUNT").Index, Me.Data.CurrentCell.RowIndex).Value = 0
                    End If
                    .Item(Me.Data.Columns("TYPE").Index, Me.Data.CurrentCell.RowIndex).Value = "DEBIT"
                End With
            Else
                ' Reached when the code came from loadAdjustmentSearch, because CellEndEdit checks
                ' that the code exists before calling.
                MsgBox("Adjustment type not found", MsgBoxStyle.Exclamation)
                Call blankItem()
            End If

        Catch ex As Exception
            MsgBox("Error loading adjustment type. " & ex.Message.ToString)
        End Try
    End Sub

    Private Sub blankItem()
        With Me.Data
            .Item(Me.Data.Columns("CODE").Index, Me.Data.CurrentCell.RowIndex).Value = ""
            .Item(Me.Data.Columns("DESCRIPTION").Index, Me.Data.CurrentCell.RowIndex).Value = ""
            ' AMOUNT is reset to the formatted text 0.00 rather than left empty. DOC_DATE gets
            ' DBNull instead of an empty string, unlike the text cells.
            .Item(Me.Data.Columns("AMOUNT").Index, Me.Data.CurrentCell.RowIndex).Value = Format(0, "#,##0.00")
            .Item(Me.Data.Columns("DOC_NUMBER").Index, Me.Data.CurrentCell.RowIndex).Value = ""

            .Item(Me.Data.Columns("DOC_DATE").Index, Me.Data.CurrentCell.RowIndex).Value = DBNull.Value
            .Item(Me.Data.Columns("REMARKS").Index, Me.Data.CurrentCell.RowIndex).Value = ""
            ' An empty TYPE makes validateData reject the line until a type is entered.
            .Item(Me.Data.Columns("TYPE").Index, Me.Data.CurrentCell.RowIndex).Value = ""
        End With
    End Sub

    Private Sub searchAdjustment()
        With frmSupplierAdjustmentTypeSearch
            .setMode("SUPPLIER_ADJUSTMENT")
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Called with the code picked in the type search. It writes the code into the current row's
    ''' CODE cell and reuses loadLineItem to fill the rest of the row.
    ''' </summary>
    Public Sub loadAdjustmentSearch(code As String)
        Me.Data.Item(Me.Data.Columns("CODE").Index, Me.Data.CurrentCell.RowIndex).Value = code
        Call loadLineItem()
    End Sub

    Private Sub Data_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles Data.DataError
        ' Handling this event stops the grid from raising its own error dialog for a value that
        ' can't be converted to the column's type.
        MsgBox("Data type error, (ex. field require no but text is supplied)", MsgBoxStyle.Exclamation)
    End Sub

    Private Sub Data_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles Data.EditingControlShowing
        With e.Control
            ' The filter below is attached to each editing control the grid shows, but it acts
            ' only while the current cell is in AMOUNT.
            AddHandler .KeyPress, AddressOf DataGrid_Handle_KeyPress
        End With
    End Sub

    Protected Sub DataGrid_Handle_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Select Case Me.Data.CurrentCell.ColumnIndex
            Case Me.Data.Columns("AMOUNT").Index
                ' Only letters are refused, so digits, signs, commas, points and spaces still
                ' reach the cell. A bad value is then caught by Data_DataError or by the Val check
                ' in validateData.
                If Char.IsLetter(e.KeyChar) Then
                    e.Handled = True
                Else
                    e.Handled = False
                End If
        End Select
    End Sub

    Private Sub Data_KeyDown(sender As Object, e As KeyEventArgs) Handles Data.KeyDown
        If (e.KeyCode = Keys.Up) Then
            ' Up on the first row hands focus back to the reference box, the reverse of Up in
            ' txtRef_KeyDown, which moves into the grid.
            If (Me.Data.CurrentCell.RowIndex = 0) Then
                Me.txtRef.Focus()
            End If
        ElseIf (e.KeyCode = Keys.F1) Then
            ' F1 opens the type search only from the CODE column.
            If (Me.Data.CurrentCell.ColumnIndex = Me.Data.Columns("CODE").Index) Then
                Call searchAdjustment()
            End If
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The blank entry line is dropped and changes are accepted first. AcceptChanges removes
        ' rows deleted in the grid from the table, so the loops in validateData and save never
        ' read a deleted row, which would throw.
        EntryLines.drop(Me.Data)
        Me.table.AcceptChanges()
        If String.IsNullOrEmpty(txtRef.Text.Trim) Then
            MsgBox("Reference number is required", MsgBoxStyle.Exclamation)
        ElseIf String.IsNullOrEmpty(txtSpcode.Text.Trim) Then
            MsgBox("Supplier code is required", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(Me.txtRef.Text.Trim, "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO", "POSTED", "1") Then
            MsgBox("Record already posted", MsgBoxStyle.Exclamation)
        ElseIf Not recordexist(Me.txtSpcode.Text.Trim, "SUPPLIER", "SPCODE") Then
            MsgBox("Invalid supplier code", MsgBoxStyle.Exclamation)
        ElseIf validateData() Then
            ' In update mode the record must still exist. In insert mode the reference must be
            ' unused, because save first deletes any stored lines for the reference and would
            ' otherwise overwrite another adjustment.
            If updateMode Then
                If Not recordexist(txtRef.Text.Trim, "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO") Then
                    MsgBox("Record do not exist for update", MsgBoxStyle.Exclamation)
                Else
                    If save() Then
                        MsgBox("Record saved", MsgBoxStyle.Information)
                    End If
                    ' Totals are refreshed even when the save fails.
                    Call total()
                End If
            Else
                If recordexist(txtRef.Text.Trim, "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO") Then
                    MsgBox("Reference number already exist", MsgBoxStyle.Exclamation)
                Else
                    If save() Then
                        MsgBox("Record saved", MsgBoxStyle.Information)
                    End If
                    Call total()
                End If
            End If
        End If
        ' Reached on every outcome, so the blank entry line comes back after a rejected save too.
        EntryLines.keep(Me.Data)
    End Sub

    Private Function save() As Boolean
        save = False
        ' The old lines are deleted and the new ones added in one transaction, so a line that fails
        ' leaves the stored adjustment as it was.
        Dim conn As SqlClient.SqlConnection = Nothing
        Dim tran As SqlClient.SqlTransaction = Nothing
        Try
            conn = connection.getOpenConnection()
            tran = conn.BeginTransaction
            ' Every stored line for the reference is removed first, so saving fully replaces the
            ' stored lines with the grid contents rather than merging them.
            dao.deleteSupplierAdjustment(Me.txtRef.Text.Trim, conn, tran)
            Dim lineNumber As Integer = 1

            ' Lines are numbered from 1 in table order, and each line's own reference is the
            ' header reference, a dash and that number. A header SA9 with three lines passes
            ' SA9-1, SA9-2 and SA9-3. CDbl on AMOUNT throws for a value it can't convert, which
            ' rolls back the whole save.
            For Each currentRow As DataRow In table.Rows
                dao.saveSupplierAdjustment(txtRef.Text.Trim.ToUpper, lineNumber, Me.invDate.Text, "ADJUSTMENTS", txtRef.Text.Trim.ToUpper & "-" & lineNumber, _
                                           Me.invDate.Text, Me.txtSpcode.Text.Trim, currentRow.Item("TYPE").ToString.Trim.ToUpper, currentRow.Item("CODE").ToString.Trim.ToUpper, _
                                           currentRow.Item("DESCRIPTION").ToString.Trim.ToUpper, CDbl(currentRow.Item("AMOUNT")), currentRow.Item("REMARKS").ToString.Trim.ToUpper, _
                                           currentRow.Item("DOC_NUMBER").ToString.Trim.ToUpper, currentRow.Item("DOC_DATE").ToString.Trim.ToUpper, False, conn, tran)

                lineNumber += 1
            Next
            tran.Commit()
            ' Only after the commit does the form switch to update mode and lock the reference.
            Me.updateMode = True
            Me.txtRef.Enabled = False
            save = True
        Catch ex As Exception
            ' tran stays Nothing when opening the connection or starting the transaction failed,
            ' so there is then nothing to roll back.
            If tran IsNot Nothing Then tran.Rollback()
            MsgBox("Error saving. " & ex.Message.Trim, MsgBoxStyle.Critical)
        Finally
            ' The connection is closed on success and failure alike.
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Function

    Private Function validateData() As Boolean
        validateData = True
        ' The blank entry line is dropped before the checks, so a count of 0 means no real lines.
        If Me.Data.Rows.Count <= 0 Then
            MsgBox("No Entry to saved", MsgBoxStyle.Exclamation)
            validateData = False
        Else 'validate data
            ' Each line needs a non-empty CODE and TYPE and an amount above zero by Val. The first
            ' failing line shows its message and ends the check with False. For example, an AMOUNT
            ' of 0.00 gives Val 0 and is refused.
            For Each currentRow As DataRow In table.Rows
                If String.IsNullOrEmpty(currentRow.Item("CODE").ToString) Then
                    MsgBox("Some of the item do not have code", MsgBoxStyle.Exclamation)
                    Return False
                End If
                If String.IsNullOrEmpty(currentRow.Item("TYPE").ToString) Then
                    MsgBox("Some of the item do not have adjustment type", MsgBoxStyle.Exclamation)
                    Return False
                End If
                If Val(currentRow.Item("AMOUNT").ToString) <= 0 Then
                    MsgBox("Some of the item have zero amount", MsgBoxStyle.Exclamation)
                    Return False
                End If
            Next
        End If
    End Function

    Private Sub total()
        ' AcceptChanges drops grid-deleted rows before summing, for the same reason as in the save
        ' handlers.
        Me.table.AcceptChanges()
        Try
            ' Declared as Object so the sum can take Val's Double results. Two lines of 150 and
            ' 25.5 give 175.5, shown as 175.50.
            Dim totalAmount As Object = 0
            For Each currentRow As DataRow In table.Rows
                totalAmount += Val(currentRow.Item("AMOUNT").ToString)
            Next

            txtTotal.Text = Format(totalAmount, "#,##0.00")
            ' Lines with a code: the blank entry line is there except while saving.
            txtCount.Text = table.Select("ISNULL(CODE, '') <> ''").Length

        Catch ex As Exception
            MsgBox("Error displaying total. " & ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Deleting needs a stored, unposted reference and an OK confirmation.
        If Not recordexist(txtRef.Text.Trim.ToUpper, "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO") Then
            MsgBox("Record do not exist for deletion", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(Me.txtRef.Text.Trim.ToUpper, "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO", "POSTED", "1") Then
            MsgBox("Record already posted", MsgBoxStyle.Exclamation)
        Else
            If (MsgBox("Sure to delete the record", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok) Then
                Call delete()
            End If
        End If
    End Sub

    Private Sub delete()
        Try
            ' This call takes no connection or transaction and removes the whole adjustment by its
            ' reference.
            dao.deleteSupplierAdjustment(txtRef.Text.Trim.ToString)
            ' The reference is cleared, the grid is reloaded for an empty reference, and the box
            ' is unlocked in insert mode.
            Me.txtRef.Text = ""
            Call loadItems()

            txtRef.Enabled = True
            Me.updateMode = False

            MsgBox("Record delete", MsgBoxStyle.Exclamation)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Call newSupplierAdjustment()
    End Sub

    Public Sub newSupplierAdjustment()
        ' Clearing the reference first means loadHeader looks up an empty reference. The form
        ' relies on that lookup finding no header, so the no-row branch clears the supplier and
        ' resets the mode.
        Me.txtRef.Text = ""
        Me.txtRef.Enabled = True
        Me.updateMode = False

        'Clear out supplier
        Call loadHeader()
        Call loadItems()
        Me.txtRef.Focus()
    End Sub

    Private Sub txtRef_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRef.KeyPress
        ' Swallows every character, so the reference can only come from generation or from
        ' loading.
        e.Handled = True
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Post-print needs a saved, unposted reference with a valid supplier. The dialog is then
        ' opened with the module name SUPPLIER_ADJUSTMENTS.
        If String.IsNullOrEmpty(txtRef.Text.Trim) Then
            MsgBox("Reference number is required", MsgBoxStyle.Exclamation)
        ElseIf String.IsNullOrEmpty(txtSpcode.Text.Trim) Then
            MsgBox("Supplier code is required", MsgBoxStyle.Exclamation)
        ElseIf Not recordexist(txtRef.Text.Trim, "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO") Then
            MsgBox("Supplier adjustment is not saved", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(Me.txtRef.Text.Trim, "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO", "POSTED", "1") Then
            MsgBox("Record already posted", MsgBoxStyle.Exclamation)
        ElseIf Not recordexist(Me.txtSpcode.Text.Trim, "SUPPLIER", "SPCODE") Then
            MsgBox("Invalid supplier code", MsgBoxStyle.Exclamation)
        Else
            With frmPostPrint
                .txtMode.Text = "SUPPLIER_ADJUSTMENTS"
                .ShowDialog()
            End With
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Call print()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' Same checks and save path as Button1, but a successful save prints instead of showing a
        ' message.
        EntryLines.drop(Me.Data)
        Me.table.AcceptChanges()
        If String.IsNullOrEmpty(Me.txtRef.Text.Trim) Then
            MsgBox("Reference number is required", MsgBoxStyle.Exclamation)
        ElseIf String.IsNullOrEmpty(Me.txtSpcode.Text.Trim) Then
            MsgBox("Supplier code is required", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(Me.txtRef.Text.Trim, "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO", "POSTED", "1") Then
            MsgBox("Record already posted", MsgBoxStyle.Exclamation)
        ElseIf Not recordexist(Me.txtSpcode.Text.Trim, "SUPPLIER", "SPCODE") Then
            MsgBox("Invalid supplier code", MsgBoxStyle.Exclamation)
        ElseIf validateData() Then
            If Me.updateMode Then
                If Not recordexist(Me.txtRef.Text.Trim, "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO") Then
                    MsgBox("Record do not exist for update", MsgBoxStyle.Exclamation)
                Else
                    If save() Then
                        Call print()
                    End If
                    Call total()
                End If
            Else
                If recordexist(Me.txtRef.Text.Trim, "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO") Then
                    MsgBox("Reference number already exist", MsgBoxStyle.Exclamation)
                Else
                    If save() Then
                        Call print()
                    End If
                    Call total()
                End If
            End If
        End If
        EntryLines.keep(Me.Data)
    End Sub

    Public Sub print()
        ' Printing doesn't check the posted state, so a saved adjustment prints whether posted or
        ' not. The print form is handed the upper-cased reference.
        If String.IsNullOrEmpty(txtRef.Text.Trim) Then
            MsgBox("Reference number is required", MsgBoxStyle.Exclamation)
        ElseIf String.IsNullOrEmpty(txtSpcode.Text.Trim) Then
            MsgBox("Supplier code is required", MsgBoxStyle.Exclamation)
        ElseIf Not recordexist(txtRef.Text.Trim, "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO") Then
            MsgBox("Supplier adjustment is not saved", MsgBoxStyle.Exclamation)
        ElseIf Not recordexist(Me.txtSpcode.Text.Trim, "SUPPLIER", "SPCODE") Then
            MsgBox("Invalid supplier code", MsgBoxStyle.Exclamation)
        Else
            With frmSupplierAdjustmentPrint
                .Print(txtRef.Text.Trim.ToUpper)
                .Visible = True
                .BringToFront()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the dao call doesn't throw. No existence or posted check is made
    ''' here, so callers must have done them.
    ''' </summary>
    Public Function post() As Boolean
        post = False
        Try
            dao.postSupplierAdjustment(Me.txtRef.Text.Trim, Nothing, Nothing)
            MsgBox("Supplier adjustment posted", MsgBoxStyle.Information)
            post = True
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Function

    Public Sub postPrint()
        ' Prints only after a successful post.
        If post() Then
            Call print()
        End If
    End Sub

    ''' <summary>
    ''' Entry point for the list form. It sets the reference and loads the header, lines and totals,
    ''' bypassing the keyboard path in txtRef_KeyDown.
    ''' </summary>
    Public Sub loadFromList(refNo As String)
        Me.txtRef.Text = refNo
        Call loadHeader()
        Call loadItems()
        Call total()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        With frmSupplierAdjustmentList
            ' The list opens in the same mode as this form.
            .setPostMode(Me.postMode)
            .Visible = True
            .BringToFront()
        End With
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Reopening needs a stored, posted reference, no line carrying a voucher number, and an OK
        ' confirmation.
        If String.IsNullOrEmpty(txtRef.Text.Trim) Then
            MsgBox("Reference number is required", MsgBoxStyle.Exclamation)
        ElseIf Not recordexist(txtRef.Text.Trim, "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO") Then
            MsgBox("Supplier adjustment is not saved", MsgBoxStyle.Exclamation)
        ElseIf Not recordIsPosted(Me.txtRef.Text.Trim, "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO", "POSTED", "1") Then
            MsgBox("Record is not posted", MsgBoxStyle.Exclamation)
        ElseIf itemHasVoucher() Then
            MsgBox("Unable to reopen, some entry has already used on a voucher", MsgBoxStyle.Exclamation)
        Else
            If (MsgBox("Sure to reopen", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok) Then
                Call reOpen()
            End If
        End If
    End Sub

    Private Function itemHasVoucher() As Boolean
        itemHasVoucher = False
        ' Scans the lines currently bound, so the right adjustment must already be loaded. DBNull
        ' and empty text both count as no voucher; any other value ends the scan with True.
        For Each currentRow As DataRow In table.Rows
            If currentRow.Item("VOUCHER_NO") Is DBNull.Value Or String.IsNullOrEmpty(currentRow.Item("VOUCHER_NO").ToString) Then
            Else
                Return True
            End If
        Next
    End Function

    Private Sub reOpen()
        Try
            dao.reOpenSupplierAdjustment(Me.txtRef.Text.Trim)
            MsgBox("Reopen complete", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub BTN_DELETE_SELECTED_Click(sender As Object, e As EventArgs) Handles BTN_DELETE_SELECTED.Click
        'Permission 
        If userDao.canDeleteAdjustmentAfter Then
        Else
            MsgBox("Access denied. You don't have permission to delete an item.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The blank entry line (no RECORD_ID) is no record either.
        If Me.Data.Rows.Count <= 0 OrElse String.IsNullOrEmpty(Me.Data.CurrentRow.Cells("RECORD_ID").Value & "") Then
            MsgBox("No record found", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Both values come from the current row. VOUCHER_NO is read with ToString, so DBNull
        ' becomes an empty string and counts as no voucher.
        Dim itemId = Me.Data.Item(Me.Data.Columns("RECORD_ID").Index, Me.Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim
        Dim voucher = Me.Data.Item(Me.Data.Columns("VOUCHER_NO").Index, Me.Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim

        If String.IsNullOrEmpty(voucher) Then ' The adjustment is not consumed yet, giving you the ability to delete it.
            Call deleteSingleItem(itemId)
        Else
            ' A line tied to a voucher can still be deleted while that voucher's STATUS is not
            ' RELEASED.
            If recordIsPosted(voucher, "VOUCHER", "REFERENCE_NO", "STATUS", "RELEASED") Then
                MsgBox("Unable to delete adjustment " & itemId & ". Associated voucher already released.", MsgBoxStyle.Exclamation)
            Else
                Call deleteSingleItem(itemId)
            End If
        End If

    End Sub

    Private Sub deleteSingleItem(itemId As String)
        ' The confirmation sits here so that both delete branches above share it.
        If MsgBox("Sure to delete " & itemId & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Call Me.doDeleteSingleItem(itemId)
        End If
    End Sub

    Private Sub doDeleteSingleItem(itemId As String)
        Try
            dao.deleteSupplierAdjustmentItem(itemId)
            MsgBox("Item deleted", MsgBoxStyle.Information)
            ' After the item is deleted, the lines are reloaded from the database so the grid
            ' drops it; any other unsaved grid edits are lost as well.
            Call Me.loadItems()
        Catch ex As Exception
            MsgBox("Error deleting item " & ex.Message)
        End Try
    End Sub
End Class
