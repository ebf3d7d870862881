''' <summary>
''' Maintains one bank deposit: a header (reference, bank, two dates, remark, deposit form) and a
''' grid of checks bound to itemTable. Entering a reference either asks getReferenceNumber for a new
''' one or loads the stored header and items. Each check number typed or brought in from CheckSearch
''' goes through loadCheck's validation chain, and only then does doLoadCheck fill the row and total
''' recount it. referenceNumber is state shared between loading, clearing and saving, and it decides
''' whether saveDeposit adds or updates. Post, reopen and delete each re-query existence and posted
''' state before asking for confirmation, and they reload the form afterwards.
''' </summary>
Public Class frmDeposit
    Dim depositDao As DepositDao = New DepositDao()
    Dim itemTable As DataTable
    ''' <summary>
    ''' Nothing means the header has not been loaded or saved through this form. It is set by
    ''' loadheader and by a successful save, and cleared by blankHeader.
    ''' </summary>
    Dim referenceNumber As String = Nothing

    Private Sub frmDeposit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        loadBanks()
        loadItems()
    End Sub

    Public Sub loadItems()
        ' The query key is the trimmed reference, and itemTable is replaced each time, so grid
        ' edits that were not saved are discarded on every reload.
        itemTable = depositDao.getDepositItems(txtRef.Text.Trim())
        ' Sizing stays off while the columns are bound: Mono's grid sizes each new column over the
        ' new-row line before that line has the column's cell, and throws.
        data.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        data.DataSource = itemTable
        data.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        With data
            ' BANK_CODE and AMOUNT are locked because doLoadCheck fills them from the stored check
            ' record rather than from typing.
            .Columns("NUM").Visible = False
            .Columns("BANK_CODE").ReadOnly = True
            .Columns("AMOUNT").ReadOnly = True
        End With
        EntryLines.keep(data)
        total()
    End Sub

    ''' <summary>
    ''' CODE serves as both display and value, so SelectedValue is the bank code string that
    ''' saveDeposit and loadDepositForm pass on.
    ''' </summary>
    Private Sub loadBanks()
        Dim dao As BankDao
        Dim itable As DataTable

        dao = New BankDao()
        itable = dao.getNonCustomerBankList

        With cboBank
            .DataSource = itable
            .DisplayMember = "CODE"
            .ValueMember = "CODE"
        End With

    End Sub

    ''' <summary>
    ''' Only the first returned row is used. When nothing matches, the header is cleared instead,
    ''' which also resets referenceNumber so that a later save adds a new deposit.
    ''' </summary>
    Private Sub loadheader()
        Dim itable As DataTable = depositDao.getDepositHeader(txtRef.Text)
        If itable.Rows.Count > 0 Then
            txtRef.Text = itable.Rows(0)("REFERENCE").ToString.Trim
            cboBank.SelectedValue = itable.Rows(0)("DEPOSIT_BANK_CODE").ToString.Trim
            dtInv.Value = itable.Rows(0)("TRANSACTION_DATE")
            dtDeposit.Value = itable.Rows(0)("DEPOSIT_DATE")
            txtRemark.Text = itable.Rows(0)("REMARKS").ToString.Trim

            ' The deposit-form choices must be rebuilt for this bank before the stored
            ' DEPOSIT_FORM is selected, because its value can only match an entry in the new list.
            loadDepositForm(itable.Rows(0)("DEPOSIT_BANK_CODE").ToString.Trim)
            cboDepositForm.SelectedValue = itable.Rows(0)("DEPOSIT_FORM").ToString.Trim

            txtStatus.Text = "OPEN"
            ' A null POSTED is treated as open; only a true value shows POSTED.
            If IsDBNull(itable.Rows(0)("POSTED")) Then
            Else
                If itable.Rows(0)("POSTED") Then
                    txtStatus.Text = "POSTED"
                End If
            End If

            referenceNumber = itable.Rows(0)("REFERENCE").ToString.Trim

            ' Locking the reference keeps the loaded key fixed; newEntry unlocks it.
            txtRef.Enabled = False
            cboBank.Focus()
        Else
            blankHeader()
        End If

        updateButtons()
    End Sub

    ''' <summary>
    ''' The caption follows the posted flag in the database, not txtStatus, and btnPost_Click runs
    ''' the same test to pick its action.
    ''' </summary>
    Private Sub updateButtons()
        btnPost.Text = "Post"
        If recordIsPosted(txtRef.Text.Trim, "DEPOSIT", "REFERENCE", "POSTED", "1") Then
            btnPost.Text = "Reopen"
        End If
    End Sub

    Private Sub txtRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRef.KeyDown
        Try
            ' Enter on an empty box fetches a new reference. An unknown reference is kept as typed
            ' and focus moves on, so it is saved as a new deposit. A known reference loads its
            ' header and items.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                If txtRef.Text = "" Then
                    Dim ref As String = getReferenceNumber(1020, "DEPOSIT", "REFERENCE")

                    txtRef.Text = ref.Trim
                    cboBank.Focus()
                Else
                    If recordexist(txtRef.Text.ToString.Trim, "DEPOSIT", "REFERENCE") = False Then
                        cboBank.Focus()
                    Else
                        loadheader()
                        loadItems()
                        total()
                    End If

                End If
            ElseIf e.KeyCode = Keys.Up Then
                data.Focus()
            Else
                e.Handled = True
            End If
        Catch ex As Exception
            MsgBox("Error loading reference number. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub data_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles data.CellEndEdit

        Try
            ' VB allows non-constant Case values, so only edits that end in the CHECK_NUMBER
            ' column reach loadCheck.
            Select Case e.ColumnIndex
                Case data.Columns("CHECK_NUMBER").Index
                    Dim check As Object = data.Item(data.Columns("CHECK_NUMBER").Index, data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim
                    loadCheck(check)
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure: the check must exist in RR, be posted
    ''' there, not be used by another deposit, and not repeat in this grid. Only the repeat case
    ''' clears the cell; in the other failures the typed number stays. A check that passes every
    ''' test fills its row and updates the totals.
    ''' </summary>
    Private Sub loadCheck(check As String)
        If Not recordexist(check, "RR", "CHECKNO") Then
            MsgBox("Check number " & check & " do not exist", MsgBoxStyle.Exclamation)
        ElseIf Not recordIsPosted(check, "RR", "CHECKNO", "POSTINGL", "1") Then
            MsgBox("Check number " & check & " is not yet posted on Remittance", MsgBoxStyle.Exclamation)
        ElseIf recordInUsed(check, "DEPOSIT_DETAIL", "CHECK_NUMBER", txtRef.Text.Trim, "REFERENCE") Then
            MsgBox("Check number " & check & " is already included in other deposit entry", MsgBoxStyle.Exclamation)
        ElseIf isCheckInOtherRow(check) Then
            data.Item(data.Columns("CHECK_NUMBER").Index, data.CurrentCell.RowIndex).Value = DBNull.Value
            MsgBox("Check number " & check & " is already included in this deposit entry", MsgBoxStyle.Exclamation)
        Else
            doLoadCheck(check)
            total()
        End If
    End Sub

    ''' <summary>
    ''' The current row is skipped so the check is not matched against itself. The caller has
    ''' already upper-cased and trimmed check, and each cell is normalised the same way before
    ''' comparing. Cells holding Nothing are skipped.
    ''' </summary>
    Private Function isCheckInOtherRow(check As String) As Boolean
        For Each row As DataGridViewRow In data.Rows
            If row.Index <> data.CurrentCell.RowIndex AndAlso row.Cells("CHECK_NUMBER").Value IsNot Nothing AndAlso row.Cells("CHECK_NUMBER").Value.ToString.ToUpper.Trim = check Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' The five cells of the current row are written from the first matching record, so
    ''' CHECK_NUMBER takes the stored CHECKNO form of the number. Errors are reported here rather
    ''' than thrown, so loadCheck still calls total afterwards.
    ''' </summary>
    Private Sub doLoadCheck(check As String)
        Try
            Dim itable As DataTable = depositDao.getCheck(check)
            If itable.Rows.Count > 0 Then
                With data
                    .Item(data.Columns("CHECK_NUMBER").Index, data.CurrentCell.RowIndex).Value = itable.Rows(0)("CHECKNO")
                    .Item(data.Columns("CHECK_DATE").Index, data.CurrentCell.RowIndex).Value = itable.Rows(0)("CHECK_DATE")
                    .Item(data.Columns("BANK_CODE").Index, data.CurrentCell.RowIndex).Value = itable.Rows(0)("BANK_CODE")
                    .Item(data.Columns("BRANCH").Index, data.CurrentCell.RowIndex).Value = itable.Rows(0)("BRANCH")
                    .Item(data.Columns("AMOUNT").Index, data.CurrentCell.RowIndex).Value = itable.Rows(0)("AMOUNT")
                End With
            Else
                MsgBox("Problem loading check", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MsgBox("Problem loading account. " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        With CheckSearch
            ' Passes the deposit date and the check numbers now on the deposit.
            .setMode("DEPOSIT", dtDeposit.Value, collectCheckNumbers)
            .ShowDialog()
        End With
    End Sub

    Private Function collectCheckNumbers() As ArrayList
        ' Committing first removes rows deleted in the grid, so they are not listed. A row with no
        ' check number adds an empty string.
        itemTable.AcceptChanges()

        Dim list As ArrayList = New ArrayList
        For Each row As DataRow In itemTable.Rows
            list.Add(row("CHECK_NUMBER").ToString.Trim)
        Next

        Return list
    End Function

    ''' <summary>
    ''' Public entry point for the search dialog. An empty list leaves the grid unchanged.
    ''' </summary>
    Public Sub loadFromSearch(list As ArrayList)
        If list.Count > 0 Then
            ' Each check goes into the grid's blank last line. Each value goes in through
            ' BeginEdit/EndEdit so that data_CellEndEdit runs loadCheck, which validates the check and
            ' fills the rest of the row, and the next blank line follows.
            Dim rowIndex As Integer = data.Rows.Count - 1
            For Each item As String In list
                data.CurrentCell = data.Rows(rowIndex).Cells("CHECK_NUMBER")

                ' The value goes in before BeginEdit, so the editor starts with it: Mono's grid does
                ' not pass a value set during the edit on to the editor, and EndEdit keeps the
                ' editor's text.
                data.CurrentCell.Value = item
                data.BeginEdit(True)
                data.EndEdit()

                rowIndex += 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sums AMOUNT over the grid rows and skips DBNull cells. The count comes from itemTable
    ''' instead, so grid rows not yet in the table are not counted.
    ''' </summary>
    Private Sub total()
        Dim totalAmount As Double = 0

        For Each row As DataGridViewRow In data.Rows
            If IsDBNull(row.Cells("AMOUNT").Value) Then
            Else
                totalAmount += row.Cells("AMOUNT").Value
            End If

        Next

        ' txtTotal holds the count of checks (labelled "Count"), the blank entry line left out, and
        ' txtReceived the sum (labelled "Total"). For example, two rows of 1500 and 250.5 show 2
        ' and "1,750.50".
        txtTotal.Text = itemTable.Select("CHECK_NUMBER <> ''").Length
        txtReceived.Text = Format(totalAmount, "#,##0.00")
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        prepareSave()
    End Sub

    ''' <summary>
    ''' EntryLines.keep runs at the end whether validation passes or fails, so the grid gets its
    ''' entry lines back either way.
    ''' </summary>
    Private Sub prepareSave()
        ' AcceptChanges commits pending grid edits and drops rows deleted in the grid, so the save
        ' receives only the rows still shown; the blank entry lines go first.
        EntryLines.drop(data)
        itemTable.AcceptChanges()

        If String.IsNullOrEmpty(txtRef.Text.Trim) Then
            MsgBox("Reference number is required", MsgBoxStyle.Exclamation)
            txtRef.Focus()
        ElseIf Not recordexist(cboBank.SelectedValue, "BANK", "CODE") Then
            MsgBox("Invalid bank", MsgBoxStyle.Exclamation)
            cboBank.Focus()
        ElseIf recordIsPosted(txtRef.Text.Trim, "DEPOSIT", "REFERENCE", "POSTED", "1") Then
            MsgBox("Deposit already posted", MsgBoxStyle.Exclamation)
        Else
            If saveDeposit() Then
                ' From now on this reference counts as stored, so the next save updates it instead
                ' of adding it.
                referenceNumber = txtRef.Text.ToString().Trim()
                txtRef.Enabled = False
                MsgBox("Record saved", MsgBoxStyle.Information)
            End If
        End If
        EntryLines.keep(data)
    End Sub

    ''' <summary>
    ''' Returns True only when the DAO call does not throw. Failures are shown here, so prepareSave
    ''' just skips its success steps.
    ''' </summary>
    Private Function saveDeposit() As Boolean
        Dim result As Object = False

        Try
            ' A String compared with Nothing here also matches "", so either value means add.
            If referenceNumber = Nothing Then
                depositDao.add(txtRef.Text.Trim(), dtInv.Value, dtDeposit.Value, cboBank.SelectedValue, txtRemark.Text.Trim(), cboDepositForm.SelectedValue, itemTable)
            Else
                depositDao.update(txtRef.Text.Trim(), dtInv.Value, dtDeposit.Value, cboBank.SelectedValue, txtRemark.Text.Trim(), cboDepositForm.SelectedValue, itemTable)
            End If

            result = True
        Catch ex As Exception
            MsgBox("Unable to save deposit." & ex.Message, MsgBoxStyle.Exclamation)
        End Try

        Return result
    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the header, reloads the items with the now-empty reference and unlocks the reference
    ''' box for typing.
    ''' </summary>
    Public Sub newEntry()
        blankHeader()
        loadItems()

        txtRef.Enabled = True
        txtRef.Focus()
    End Sub

    ''' <summary>
    ''' Public entry point from the deposit list. Unlike the Enter path, it does not check that the
    ''' reference exists; if it does not, loadheader blanks the header.
    ''' </summary>
    Public Sub viewFromList(ref As String)
        txtRef.Text = ref.Trim
        loadheader()
        loadItems()
        total()
    End Sub

    Private Sub blankHeader()
        txtRef.Text = ""
        txtRemark.Text = ""
        cboBank.SelectedValue = ""
        txtStatus.Text = ""
        txtCuserName.Text = ""
        txtcdate.Text = ""
        txtUpdateBy.Text = ""
        txtUpdateDate.Text = ""

        referenceNumber = Nothing
        txtStatus.Text = "OPEN"

        updateButtons()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        newEntry()
    End Sub

    Private Sub btnList_Click(sender As Object, e As EventArgs) Handles btnList.Click
        Dim fView As FrmBaseView = ViewFactory.getDepositView()

        fView.Visible = True
        fView.BringToFront()
    End Sub

    ''' <summary>
    ''' The action is chosen from the database state, not from the button caption, so a stale
    ''' caption still leads to the right action.
    ''' </summary>
    Private Sub btnPost_Click(sender As Object, e As EventArgs) Handles btnPost.Click
        If recordIsPosted(txtRef.Text.Trim, "DEPOSIT", "REFERENCE", "POSTED", "1") Then
            prepareReopen()
        Else
            preparePost()
        End If
    End Sub

    ''' <summary>
    ''' The reference must already be saved and not yet posted, and the user must confirm.
    ''' </summary>
    Private Sub preparePost()
        If recordexist(txtRef.Text.ToString.Trim, "DEPOSIT", "REFERENCE") = False Then
            MsgBox("Deposit reference do not exist", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(txtRef.Text.Trim, "DEPOSIT", "REFERENCE", "POSTED", "1") Then
            MsgBox("Deposit already posted", MsgBoxStyle.Exclamation)
        Else
            If MsgBox("Are you sure to post this record?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                postDeposit()
            End If
        End If
    End Sub

    Private Sub prepareReopen()
        If recordexist(txtRef.Text.ToString.Trim, "DEPOSIT", "REFERENCE") = False Then
            MsgBox("Deposit reference do not exist", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(txtRef.Text.Trim, "DEPOSIT", "REFERENCE", "POSTED", "1") = False Then
            MsgBox("Deposit is not posted", MsgBoxStyle.Exclamation)
        Else
            If MsgBox("Are you sure to Reopen this record?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                reopenDeposit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Header and items are reloaded after the call so that status, button caption and grid show
    ''' the stored result. When the call throws, nothing is reloaded.
    ''' </summary>
    Private Sub postDeposit()
        Try
            depositDao.postDeposit(txtRef.Text.Trim)

            MsgBox("Record is posted", MsgBoxStyle.OkOnly)

            loadheader()
            loadItems()
        Catch ex As Exception
            MsgBox("Unable to post deposit. " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub reopenDeposit()
        Try
            depositDao.reopenDeposit(txtRef.Text.Trim)

            MsgBox("Record is updated", MsgBoxStyle.OkOnly)

            loadheader()
            loadItems()
        Catch ex As Exception
            MsgBox("Unable to reopen deposit. " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        With frmDepositPrint
            .Visible = True
            .BringToFront()
            ' Only the trimmed reference is passed to the print form.
            .Print(txtRef.Text.Trim)
        End With
    End Sub

    ''' <summary>
    ''' Same gate as posting: a posted deposit must be reopened before it can be deleted.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If recordexist(txtRef.Text.ToString.Trim, "DEPOSIT", "REFERENCE") = False Then
            MsgBox("Deposit reference do not exist", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(txtRef.Text.Trim, "DEPOSIT", "REFERENCE", "POSTED", "1") Then
            MsgBox("Deposit already posted", MsgBoxStyle.Exclamation)
        Else
            If MsgBox("Are you sure to delete this record?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                deleteDeposit(txtRef.Text.Trim)
            End If
        End If
    End Sub

    Private Sub deleteDeposit(reference As String)
        Try
            depositDao.deleteDeposit(reference)
            MsgBox("Record delete", MsgBoxStyle.Information)

            ' A successful delete leaves a blank form with the reference box unlocked.
            newEntry()
        Catch ex As Exception
            MsgBox("Unable to delete deposit", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for the user's own choice, not when loadheader sets
    ''' SelectedValue, which is why loadheader calls loadDepositForm itself.
    ''' </summary>
    Private Sub cboBank_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboBank.SelectionChangeCommitted
        loadDepositForm(cboBank.SelectedValue)
    End Sub

    ''' <summary>
    ''' Builds the choices from the bank's DEPOSIT_FORM, DEPOSIT_FORM_2 and DEPOSIT_FORM_3, skipping
    ''' null or empty ones. For example, values "F1", null and "F3" give two entries, "F1" and "F3".
    ''' An unknown bank code gives an empty list.
    ''' </summary>
    Private Sub loadDepositForm(code As String)
        Dim dao As BankDao = New BankDao
        Dim itable As DataTable = dao.getBank(code)

        Dim standardForms As DataTable = New DataTable
        standardForms.Columns.Add("TEXT", GetType(String))
        standardForms.Columns.Add("VALUE", GetType(String))

        With cboDepositForm
            .DisplayMember = "TEXT"
            .ValueMember = "VALUE"
        End With

        If itable.Rows.Count > 0 Then
            If Not itable.Rows(0)("DEPOSIT_FORM") Is DBNull.Value Then
                Dim depositForm As String = itable.Rows(0)("DEPOSIT_FORM")
                If Not String.IsNullOrEmpty(depositForm) Then
                    standardForms.Rows.Add(depositForm, depositForm)
                End If
            End If

            If Not itable.Rows(0)("DEPOSIT_FORM_2") Is DBNull.Value Then
                Dim depositForm As String = itable.Rows(0)("DEPOSIT_FORM_2")
                If Not String.IsNullOrEmpty(depositForm) Then
                    standardForms.Rows.Add(depositForm, depositForm)
                End If
            End If

            If Not itable.Rows(0)("DEPOSIT_FORM_3") Is DBNull.Value Then
                Dim depositForm As String = itable.Rows(0)("DEPOSIT_FORM_3")
                If Not String.IsNullOrEmpty(depositForm) Then
                    standardForms.Rows.Add(depositForm, depositForm)
                End If
            End If
        End If
        cboDepositForm.DataSource = standardForms

        ' With no choices, the text is cleared so that the previous bank's form is not left
        ' showing.
        If standardForms.Rows.Count <= 0 Then
            cboDepositForm.Text = ""
        End If
    End Sub
End Class
