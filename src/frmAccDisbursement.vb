''' <summary>
''' Cash disbursement: a payee, the bank paid from (credited with the payable) and GL lines
''' (account, PAYMENT debit, RECEIVED credit). STATUS runs OPEN, SIGNED, RELEASED; CANCELLED aside.
''' After signing, changes need the update-after right.
''' </summary>
Public Class frmAccDisbursement
    Private dao As New DisbursementDao
    Private userDao As New UserDao
    ''' <summary>
    ''' True once loadFromList has shown a stored disbursement and False after newEntry.
    ''' btnSave_Click compares it with whether the reference is stored, so the wrong case is
    ''' refused: an insert over an existing reference, or an update of a reference that is gone.
    ''' </summary>
    Private updateMode As Boolean
    ''' <summary>
    ''' The GL lines bound to the grid. total sums them, and btnSave_Click copies the lines that
    ''' have an account code from here.
    ''' </summary>
    Friend items As DataTable

    Private Sub frmAccDisbursement_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        Dim bankDao As New BankDao
        With cboBank
            ' The combo shows bank names, but its SelectedValue is the bank CODE. That value is
            ' what is saved as the bank, and loadFromList sets it back from BANK_ID.
            .DataSource = bankDao.getNonCustomerBankList
            .DisplayMember = "NAME"
            .ValueMember = "CODE"
        End With
    End Sub

    Public Sub newEntry()
        txtRef.Text = ""
        txtRef.Enabled = True
        txtSpcode.Text = ""
        txtSpname.Text = ""
        txtCheck.Text = ""
        txtNote.Text = ""
        txtStatus.Text = ""
        dtDate.Value = Now
        dtCheck.Value = Now
        updateMode = False
        ' loadItems runs with the cleared reference, so the grid is rebound to whatever the DAO
        ' returns for an empty reference, and the payable is recalculated from it.
        loadItems()
        txtRef.Focus()
    End Sub

    Public Sub loadFromList(ref As String)
        Dim t = dao.getDisbursementHeader(ref)
        ' An unknown reference leaves every field and updateMode as they were.
        If t.Rows.Count = 0 Then Exit Sub
        With t.Rows(0)
            txtRef.Text = .Item("REFERENCE").ToString.Trim
            txtSpcode.Text = .Item("SPCODE").ToString.Trim
            txtSpname.Text = .Item("SPNAME").ToString.Trim
            dtDate.Value = .Item("TRANSACTION_DATE")
            cboBank.SelectedValue = .Item("BANK_ID").ToString.Trim
            txtCheck.Text = .Item("CHECK_NUMBER").ToString.Trim
            ' A null check date keeps the picker's current value, because the picker cannot hold a
            ' null.
            If .Item("CHECK_DATE") IsNot DBNull.Value Then dtCheck.Value = .Item("CHECK_DATE")
            txtNote.Text = .Item("NOTE").ToString.Trim
            txtStatus.Text = .Item("STATUS").ToString.Trim
        End With
        ' The reference is locked so that the next Save updates this record instead of targeting
        ' another reference.
        txtRef.Enabled = False
        updateMode = True
        loadItems()
    End Sub

    Private Sub loadItems()
        items = dao.getDisbursementItems(txtRef.Text.Trim.ToUpper)
        Data.DataSource = items
        Data.Columns("DESCRIPTION").ReadOnly = True
        EntryLines.keep(Data)
        total()
    End Sub

    Friend Sub total()
        Dim payable As Double = 0
        For Each row As DataRow In items.Rows
            ' Payable is the sum of PAYMENT minus RECEIVED over the rows not deleted, because a
            ' deleted row's fields cannot be read. Val turns an empty cell into 0. For example, a
            ' line of 1000 paid plus a line of 250 received gives 750.
            If row.RowState <> DataRowState.Deleted Then payable += Val(row("PAYMENT").ToString) - Val(row("RECEIVED").ToString)
        Next
        ' The text is formatted as, for example, "1,234.50". btnSave_Click parses this text back
        ' with CDbl as the amount it sends to the DAO.
        txtPayable.Text = Format(payable, "#,##0.00")
    End Sub

    Private Sub Data_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellEndEdit
        ' Only an edit of the account code looks up the account name. An unknown code keeps the
        ' typed code but blanks its read-only description.
        If e.ColumnIndex = Data.Columns("ACCT CODE").Index Then
            Dim account = New ChartAccountDao().getChartOfAccount(Data.CurrentCell.Value.ToString.Trim)
            If account.Rows.Count > 0 Then
                Data.Item("DESCRIPTION", e.RowIndex).Value = account.Rows(0)("NAME").ToString.Trim
            Else
                MsgBox("Invalid account code", MsgBoxStyle.Exclamation)
                Data.Item("DESCRIPTION", e.RowIndex).Value = ""
            End If
        End If
        ' Runs after any cell edit, so the payable follows changes to PAYMENT and RECEIVED.
        total()
    End Sub

    ''' <summary>
    ''' Handling this event replaces the grid's default error dialog when typed text does not fit a
    ''' column's type.
    ''' </summary>
    Private Sub Data_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles Data.DataError
        MsgBox("Data type error, (ex. field require no but text is supplied)", MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Reads the status from the database, not from txtStatus, so each check sees the stored state.
    ''' An empty string means the reference is not stored.
    ''' </summary>
    Private Function status() As String
        Dim t = dao.getDisbursementHeader(txtRef.Text.Trim.ToUpper)
        If t.Rows.Count = 0 Then Return ""
        Return t.Rows(0)("STATUS").ToString.Trim
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim ref = txtRef.Text.Trim.ToUpper
        ' Commits the cell still being edited, so its value is counted.
        Data.EndEdit()
        ' AcceptChanges removes the rows deleted in the grid for good and marks the rest
        ' unchanged, so the copy loop below never meets a deleted row.
        items.AcceptChanges()
        Dim lines = items.Clone
        For Each row As DataRow In items.Rows
            ' Lines with a blank account code, such as an untouched new row, are left out of what
            ' is saved.
            If row("ACCT CODE").ToString.Trim <> "" Then lines.ImportRow(row)
        Next
        total()
        If ref = "" Then
            MsgBox("Reference number is required", MsgBoxStyle.Exclamation)
        ElseIf txtSpname.Text.Trim = "" Then
            MsgBox("Payee is required", MsgBoxStyle.Exclamation)
        ElseIf cboBank.SelectedValue Is Nothing Then
            MsgBox("Bank is required", MsgBoxStyle.Exclamation)
        ElseIf lines.Rows.Count = 0 Then
            MsgBox("No Entry to saved", MsgBoxStyle.Exclamation)
        ElseIf updateMode <> recordexist(ref, "ACT_DISBURSEMENT", "REFERENCE") Then
            MsgBox(If(updateMode, "Record do not exist for update", "Reference number already exist"), MsgBoxStyle.Exclamation)
        ElseIf updateMode AndAlso status() <> "OPEN" AndAlso Not userDao.canDisbursementUpdateAfter Then
            MsgBox("Access denied. Disbursement is already " & status().ToLower, MsgBoxStyle.Critical)
        Else
            Try
                If updateMode Then
                    dao.updateDisbursement(ref, txtSpcode.Text.Trim.ToUpper, txtSpname.Text.Trim.ToUpper, dtDate.Value, cboBank.SelectedValue, dtCheck.Value,
                                           txtNote.Text.Trim, lines, CDbl(txtPayable.Text), txtCheck.Text.Trim)
                Else
                    dao.addDisbursement(ref, txtSpcode.Text.Trim.ToUpper, txtSpname.Text.Trim.ToUpper, dtDate.Value, cboBank.SelectedValue, dtCheck.Value,
                                        txtNote.Text.Trim, lines, CDbl(txtPayable.Text), txtCheck.Text.Trim)
                End If
                ' Reloading from the database switches an added record into update mode and locks
                ' its reference.
                loadFromList(ref)
                MsgBox("Record saved", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Error saving. " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' An open disbursement is deleted; a cancelled one is archived.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim ref = txtRef.Text.Trim.ToUpper
        ' The status decides both whether deletion is allowed and which DAO call runs.
        Dim current = status()
        If current = "" Then
            MsgBox("Record do not exist for deletion", MsgBoxStyle.Exclamation)
        ElseIf current <> "OPEN" And current <> "CANCELLED" Then
            MsgBox("Unable to delete, disbursement is already " & current.ToLower, MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Sure to delete the record", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If current = "OPEN" Then dao.deletePayment(ref) Else dao.archived(ref)
            ' Clears the form, since the shown reference no longer exists as an open record.
            newEntry()
            MsgBox("Record delete", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the right is held and the stored status is in the comma-separated
    ''' list. For example, "OPEN,SIGNED" allows either status. A reference that is not stored has
    ''' status "", which matches no entry, so the message is shown.
    ''' </summary>
    Private Function allowed(right As Boolean, expected As String, message As String) As Boolean
        If Not right Then
            MsgBox("Access denied", MsgBoxStyle.Critical)
        ElseIf Not expected.Split(",").Contains(status()) Then
            MsgBox(message, MsgBoxStyle.Exclamation)
        Else
            Return True
        End If
        Return False
    End Function

    Private Sub btnSign_Click(sender As Object, e As EventArgs) Handles btnSign.Click
        ' Signing passes True as the right, so any user may sign an open disbursement.
        If allowed(True, "OPEN", "Only an open disbursement can be signed") Then frmDisbursementSignDialog.ShowDialog()
    End Sub

    Public Sub prepareSign(actualDate As Date)
        ' Applies the sign on the given date without rechecking the status; btnSign_Click checks
        ' it before the dialog opens.
        dao.signPayment(txtRef.Text.Trim.ToUpper, actualDate)
        afterChange("Disbursement signed")
    End Sub

    Private Sub btnRelease_Click(sender As Object, e As EventArgs) Handles btnRelease.Click
        If allowed(userDao.canDisbursementRelease, "SIGNED", "Only a signed disbursement can be released") Then frmDisbursementReleaseDialog.ShowDialog()
    End Sub

    Public Sub prepareRelease(actualDate As Date)
        dao.releasePayment(txtRef.Text.Trim.ToUpper, actualDate)
        afterChange("Disbursement released")
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If allowed(userDao.canDisbursementCancel, "OPEN,SIGNED", "Only an open or signed disbursement can be cancelled") Then frmCancelDisbursement.ShowDialog()
    End Sub

    Public Sub cancelPayment(reason As String)
        dao.cancelPayment(txtRef.Text.Trim.ToUpper, reason)
        afterChange("Disbursement cancelled")
    End Sub

    Private Sub btnReopen_Click(sender As Object, e As EventArgs) Handles btnReopen.Click
        ' AndAlso asks for confirmation only after the right and the status have passed.
        If allowed(userDao.canDisbursementReopen, "SIGNED,RELEASED,CANCELLED", "Disbursement is already open") AndAlso
            MsgBox("Sure to reopen", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            dao.reopenPayment(txtRef.Text.Trim.ToUpper)
            afterChange("Disbursement reopened")
        End If
    End Sub

    Private Sub afterChange(message As String)
        ' Only the status box is refreshed from the database; the other fields and the grid keep
        ' what they show.
        txtStatus.Text = status()
        MsgBox(message, MsgBoxStyle.Information)
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        newEntry()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
