''' <summary>
''' Check voucher: pays a supplier's posted purchase books, less or plus its posted adjustments.
''' Entry mode saves, deletes and posts open vouchers; posted mode signs, releases, reopens and
''' cancels them. STATUS runs OPEN, POSTED, SIGNED, RELEASED (or CANCELLED).
''' </summary>
Public Class frmVoucher
    ''' <summary>
    ''' True when the shown voucher is stored. Save chooses updateVoucher or saveVoucher by it and
    ''' refuses to go on when it disagrees with whether REFERENCE_NO exists.
    ''' </summary>
    Private updateMode As Boolean
    ''' <summary>
    ''' Chooses which buttons show, which list getVoucherList returns and what loadLines binds.
    ''' setPostedMode is the only setter.
    ''' </summary>
    Private postedMode As Boolean
    Private dao As New VoucherDao
    Private supplierDao As New SupplierDao

    ''' <summary>
    ''' Sets only the flag; it leaves txtRef locked or unlocked as it was.
    ''' </summary>
    Public Sub setUpdateMode(mUpdateMode As Boolean)
        updateMode = mUpdateMode
    End Sub

    ''' <summary>
    ''' initUI runs here so that a mode change on a form that is already open updates the buttons
    ''' and the title at once; Load runs it again.
    ''' </summary>
    Public Sub setPostedMode(mPostedMode As Boolean)
        postedMode = mPostedMode
        initUI()
    End Sub

    Private Sub frmVoucher_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        Dim bankDao As New BankDao
        With cboBank
            .DataSource = bankDao.getNonCustomerBankList
            .DisplayMember = "NAME"
            .ValueMember = "CODE"
        End With
        initUI()
        loadList()
    End Sub

    ''' <summary>
    ''' The entry buttons and the posted buttons are set as opposites, so exactly one group shows.
    ''' Print and Exit are not touched and always stay visible.
    ''' </summary>
    Private Sub initUI()
        btnSave.Visible = Not postedMode
        btnDelete.Visible = Not postedMode
        btnPost.Visible = Not postedMode
        btnNew.Visible = Not postedMode
        btnSign.Visible = postedMode
        btnUnsign.Visible = postedMode
        btnRelease.Visible = postedMode
        btnReopen.Visible = postedMode
        btnCancel.Visible = postedMode
        Me.Text = If(postedMode, "Posted Check Voucher", "Check Voucher")
    End Sub

    ''' <summary>
    ''' Clears the header fields but leaves cboBank as it was. With the reference and supplier now
    ''' empty, loadLines reloads the payable and adjustment grids for blank keys and loadList
    ''' refreshes the list.
    ''' </summary>
    Public Sub blankVoucher()
        txtRef.Text = ""
        txtRef.Enabled = True
        txtSpcode.Text = ""
        txtSpname.Text = ""
        txtCheck.Text = ""
        txtRemarks.Text = ""
        txtStatus.Text = ""
        dtDate.Value = Now
        dtCheck.Value = Now
        updateMode = False
        loadLines()
        loadList()
    End Sub

    Public Sub newVoucher()
        blankVoucher()
        txtRef.Focus()
    End Sub

    Private Sub loadList()
        dgList.DataSource = dao.getVoucherList(postedMode)
    End Sub

    ''' <summary>
    ''' Entry mode offers the supplier's open payables and adjustments, ticked when on this voucher;
    ''' posted mode shows the voucher's own lines.
    ''' </summary>
    Private Sub loadLines()
        Dim ref = txtRef.Text.Trim.ToUpper
        If postedMode Then
            dgPayables.DataSource = dao.getVoucherPayables(ref)
            dgAdjustments.DataSource = dao.getVoucherAdjustments(ref)
        Else
            ' In entry mode, the rows are searched by supplier code and voucher number, and
            ' withSelect turns each row's INCLUDE value into a tick box.
            dgPayables.DataSource = withSelect(dao.getPayableSearchList(txtSpcode.Text.Trim, ref))
            dgAdjustments.DataSource = withSelect(dao.getAdjustmentSearchList(txtSpcode.Text.Trim, ref))
        End If
        total()
    End Sub

    ''' <summary>
    ''' Adds a Boolean SELECT column in first place, True where INCLUDE reads as 1 ("1" gives True;
    ''' "0" or blank gives False), then drops INCLUDE. AcceptChanges marks the rows unchanged, so
    ''' these initial ticks are not pending edits.
    ''' </summary>
    Private Function withSelect(t As DataTable) As DataTable
        t.Columns.Add("SELECT", GetType(Boolean)).SetOrdinal(0)
        For Each row As DataRow In t.Rows
            row("SELECT") = Val(row("INCLUDE").ToString) = 1
        Next
        t.Columns.Remove("INCLUDE")
        t.AcceptChanges()
        Return t
    End Function

    ''' <summary>
    ''' Reads the grid's DataTable. An unbound grid gives an empty list. A table without SELECT, as
    ''' the posted-mode lines are, counts every row. Otherwise only rows ticked True count, and a
    ''' DBNull tick counts as not picked.
    ''' </summary>
    Private Function picked(grid As DataGridView) As List(Of DataRow)
        Dim rows As New List(Of DataRow)
        Dim t As DataTable = grid.DataSource
        If t Is Nothing Then Return rows
        For Each row As DataRow In t.Rows
            If Not t.Columns.Contains("SELECT") OrElse (row("SELECT") IsNot DBNull.Value AndAlso CBool(row("SELECT"))) Then rows.Add(row)
        Next
        Return rows
    End Function

    ''' <summary>
    ''' Payable = invoices - DEBIT adjustments + CREDIT adjustments.
    ''' </summary>
    Friend Sub total()
        Dim amount As Double = 0, debit As Double = 0, credit As Double = 0
        For Each row In picked(dgPayables)
            amount += Val(row("AMOUNT").ToString)
        Next
        For Each row In picked(dgAdjustments)
            If row("TYPE").ToString.Trim = "CREDIT" Then
                credit += Val(row("AMOUNT").ToString)
            Else
                debit += Val(row("AMOUNT").ToString)
            End If
        Next
        txtAmount.Text = Format(amount, "#,##0.00")
        txtDebit.Text = Format(debit, "#,##0.00")
        txtCredit.Text = Format(credit, "#,##0.00")
        txtPayable.Text = Format(amount - debit + credit, "#,##0.00")
    End Sub

    ''' <summary>
    ''' A tick-box click stays uncommitted until the cell is left. Committing it at once raises
    ''' CellValueChanged, so the totals follow each tick.
    ''' </summary>
    Private Sub grid_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgPayables.CurrentCellDirtyStateChanged, dgAdjustments.CurrentCellDirtyStateChanged
        Dim grid As DataGridView = sender
        If grid.IsCurrentCellDirty Then grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub grid_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgPayables.CellValueChanged, dgAdjustments.CellValueChanged
        total()
    End Sub

    ''' <summary>
    ''' On an unknown code, the typed code stays and the name is cleared. The lines are still
    ''' reloaded for that typed code.
    ''' </summary>
    Friend Sub loadSupplier()
        Dim table As DataTable = supplierDao.getSupplier(txtSpcode.Text.Trim)
        If table.Rows.Count > 0 Then
            txtSpcode.Text = table.Rows(0).Item("SPCODE").ToString.Trim.ToUpper
            txtSpname.Text = table.Rows(0).Item("SPNAME").ToString.Trim.ToUpper
        Else
            MsgBox("Invalid supplier code", MsgBoxStyle.Exclamation)
            txtSpname.Text = ""
        End If
        loadLines()
    End Sub

    Private Sub txtSpcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSpcode.KeyDown
        ' Enter loads the supplier only in entry mode, so a posted voucher keeps its payee.
        If e.KeyCode = Keys.Enter And Not postedMode Then loadSupplier()
    End Sub

    Private Sub txtRef_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRef.KeyDown
        ' Enter loads the voucher only when the number already exists; an unknown number stays in
        ' the box as a new entry.
        If e.KeyCode = Keys.Enter AndAlso recordexist(txtRef.Text.Trim.ToUpper, "VOUCHER", "REFERENCE_NO") Then
            loadVoucher(txtRef.Text.Trim.ToUpper)
        End If
    End Sub

    Private Sub dgList_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgList.CellDoubleClick
        If e.RowIndex >= 0 Then loadVoucher(dgList.Item("REFERENCE_NO", e.RowIndex).Value.ToString.Trim)
    End Sub

    ''' <summary>
    ''' Fills the header from the stored row; a null CHECK_DATE leaves the check date picker
    ''' unchanged. The reference is then locked and update mode set before loadLines, so the lines
    ''' are read for the loaded supplier and number.
    ''' </summary>
    Friend Sub loadVoucher(ref As String)
        Dim t = dao.getVoucherById(ref)
        If t.Rows.Count = 0 Then
            MsgBox("Voucher " & ref & " not found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        With t.Rows(0)
            txtRef.Text = .Item("REFERENCE_NO").ToString.Trim
            dtDate.Value = .Item("INVDATE")
            txtSpcode.Text = .Item("PAYEE_CODE").ToString.Trim
            txtSpname.Text = .Item("PAYEE_NAME").ToString.Trim
            cboBank.SelectedValue = .Item("BANK_CODE").ToString.Trim
            txtCheck.Text = .Item("CHECK_NO").ToString.Trim
            If .Item("CHECK_DATE") IsNot DBNull.Value Then dtCheck.Value = .Item("CHECK_DATE")
            txtRemarks.Text = .Item("REMARKS").ToString.Trim
            txtStatus.Text = .Item("STATUS").ToString.Trim
        End With
        txtRef.Enabled = False
        updateMode = True
        loadLines()
    End Sub

    Private Function status() As String
        Dim t = dao.getVoucherById(txtRef.Text.Trim.ToUpper)
        If t.Rows.Count = 0 Then Return ""
        Return t.Rows(0).Item("STATUS").ToString.Trim
    End Function

    ''' <summary>
    ''' Checks run in order: number, supplier, bank, at least one ticked payable, not posted, then
    ''' updateMode against existence. A new entry whose number exists gets "already exist"; an
    ''' update whose record is gone gets "do not exist".
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim ref = txtRef.Text.Trim.ToUpper
        If ref = "" Then
            MsgBox("Voucher number is required", MsgBoxStyle.Exclamation)
        ElseIf Not recordexist(txtSpcode.Text.Trim, "SUPPLIER", "SPCODE") Then
            MsgBox("Invalid supplier code", MsgBoxStyle.Exclamation)
        ElseIf cboBank.SelectedValue Is Nothing Then
            MsgBox("Bank is required", MsgBoxStyle.Exclamation)
        ElseIf picked(dgPayables).Count = 0 Then
            MsgBox("No payable selected", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(ref, "VOUCHER", "REFERENCE_NO", "POSTED", "1") Then
            MsgBox("Voucher already posted", MsgBoxStyle.Exclamation)
        ElseIf updateMode <> recordexist(ref, "VOUCHER", "REFERENCE_NO") Then
            MsgBox(If(updateMode, "Record do not exist for update", "Voucher number already exist"), MsgBoxStyle.Exclamation)
        Else
            Try
                ' The totals are recomputed so the saved amounts match the ticked rows. CDbl reads
                ' the formatted text back, so "1,350.00" is saved as 1350.
                total()
                Dim args = New Object() {ref, dtDate.Value.ToString, txtSpcode.Text.Trim.ToUpper, txtSpname.Text.Trim, cboBank.SelectedValue,
                    txtCheck.Text.Trim.ToUpper, dtCheck.Value.ToString, CDbl(txtAmount.Text), CDbl(txtCredit.Text), CDbl(txtDebit.Text),
                    CDbl(txtPayable.Text), txtRemarks.Text.Trim.ToUpper}
                If updateMode Then
                    dao.updateVoucher(args(0), args(1), args(2), args(3), args(4), args(5), args(6), args(7), args(8), args(9), args(10), args(11))
                Else
                    dao.saveVoucher(args(0), args(1), args(2), args(3), args(4), args(5), args(6), args(7), args(8), args(9), args(10), args(11))
                End If
                ' After the header is saved, its lines are replaced rather than merged: the stored
                ' lines are deleted, then the picked rows are saved numbered from 1 in grid order,
                ' payables by REFERENCE_NO and adjustments by RECORD_ID.
                dao.deleteVoucherPayable(ref)
                dao.deleteVoucherAdjustment(ref)
                Dim num = 1
                For Each row In picked(dgPayables)
                    dao.saveVoucherPayable(ref, num, row("REFERENCE_NO").ToString.Trim, Val(row("AMOUNT").ToString), "")
                    num += 1
                Next
                num = 1
                For Each row In picked(dgAdjustments)
                    dao.saveVoucherAdjustment(ref, num, row("RECORD_ID").ToString.Trim, Val(row("AMOUNT").ToString), "")
                    num += 1
                Next
                updateMode = True
                txtRef.Enabled = False
                txtStatus.Text = status()
                loadList()
                MsgBox("Voucher saved", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Error saving voucher. " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only a stored, unposted voucher can be deleted; after confirmation the screen is cleared to
    ''' a new entry, which also reloads the list.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim ref = txtRef.Text.Trim.ToUpper
        If Not recordexist(ref, "VOUCHER", "REFERENCE_NO") Then
            MsgBox("Record do not exist for deletion", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(ref, "VOUCHER", "REFERENCE_NO", "POSTED", "1") Then
            MsgBox("Voucher already posted", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Sure to delete voucher " & ref & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            dao.deleteVoucher(ref)
            newVoucher()
            MsgBox("Voucher deleted", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' True when the saved voucher has the status; otherwise shows the message.
    ''' </summary>
    Private Function hasStatus(expected As String, message As String) As Boolean
        If Not recordexist(txtRef.Text.Trim.ToUpper, "VOUCHER", "REFERENCE_NO") Then
            MsgBox("Voucher is not saved", MsgBoxStyle.Exclamation)
            Return False
        End If
        If Not expected.Split(",").Contains(status()) Then
            MsgBox(message, MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function

    Private Sub btnPost_Click(sender As Object, e As EventArgs) Handles btnPost.Click
        ' post and postPrint act on the number in txtRef, so they must run while this screen shows
        ' the voucher being posted.
        If hasStatus("OPEN", "Voucher already posted") Then frmPostVoucher.ShowDialog()
    End Sub

    Public Function post(checkBy As String, approveBy As String, remarks As String) As Boolean
        Try
            dao.postVoucher(txtRef.Text.Trim.ToUpper, checkBy, approveBy, remarks)
            afterChange("Voucher posted")
            Return True
        Catch ex As Exception
            MsgBox("Error posting voucher. " & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Printing happens only when post returned True, so a failed post prints nothing.
    ''' </summary>
    Public Sub postPrint(checkBy As String, approveBy As String, remarks As String)
        If post(checkBy, approveBy, remarks) Then print()
    End Sub

    ''' <summary>
    ''' Reads the status back from the database and reloads the list before the message, so the
    ''' screen shows the stored result of the change.
    ''' </summary>
    Private Sub afterChange(message As String)
        txtStatus.Text = status()
        loadList()
        MsgBox(message, MsgBoxStyle.Information)
    End Sub

    Private Sub btnSign_Click(sender As Object, e As EventArgs) Handles btnSign.Click
        If hasStatus("POSTED", "Only a posted voucher can be signed") Then
            dao.signVoucher(txtRef.Text.Trim.ToUpper)
            afterChange("Voucher signed")
        End If
    End Sub

    Private Sub btnUnsign_Click(sender As Object, e As EventArgs) Handles btnUnsign.Click
        If hasStatus("SIGNED", "Voucher is not signed") Then
            dao.unSignVoucher(txtRef.Text.Trim.ToUpper)
            afterChange("Voucher unsigned")
        End If
    End Sub

    Private Sub btnRelease_Click(sender As Object, e As EventArgs) Handles btnRelease.Click
        If hasStatus("SIGNED", "Only a signed voucher can be released") Then frmReleaseVoucher.ShowDialog()
    End Sub

    ''' <summary>
    ''' The release date is passed to the dao as the date's ToString text.
    ''' </summary>
    Public Sub releasedVoucher(releaseDate As Date)
        Try
            dao.releaseVoucher(txtRef.Text.Trim.ToUpper, releaseDate.ToString)
            afterChange("Voucher released")
        Catch ex As Exception
            MsgBox("Error releasing voucher. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Reopen accepts only POSTED, so a signed voucher must be unsigned first.
    ''' </summary>
    Private Sub btnReopen_Click(sender As Object, e As EventArgs) Handles btnReopen.Click
        If hasStatus("POSTED", "Only a posted voucher not yet signed can be reopened") AndAlso
            MsgBox("Sure to reopen", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            dao.reopenVoucher(txtRef.Text.Trim.ToUpper)
            afterChange("Voucher reopened")
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancel accepts POSTED or SIGNED; the change itself runs in cancelVoucher.
        If hasStatus("POSTED,SIGNED", "Only a posted voucher not yet released can be cancelled") Then frmCancelVoucher.ShowDialog()
    End Sub

    Public Sub cancelVoucher(reason As String, remarks As String, approveBy As String)
        Try
            dao.cancelVoucher(txtRef.Text.Trim.ToUpper, reason, remarks, approveBy)
            afterChange("Voucher cancelled")
        Catch ex As Exception
            MsgBox("Error cancelling voucher. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If recordexist(txtRef.Text.Trim.ToUpper, "VOUCHER", "REFERENCE_NO") Then
            print()
        Else
            MsgBox("Voucher is not saved", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' The voucher number is given to frmVoucherPrint before it is shown.
    ''' </summary>
    Private Sub print()
        With frmVoucherPrint
            .setVoucher(txtRef.Text.Trim.ToUpper)
            .Visible = True
            .BringToFront()
        End With
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        newVoucher()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
