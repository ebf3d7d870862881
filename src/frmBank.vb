''' <summary>
''' Maintains bank records: a grid lists the banks, and clicking a row fetches that bank through
''' BankDao into the fields and switches to update mode, where Save updates and Delete removes it.
''' New, and a successful delete, reset the form through setUpdateMode(False), after which Save
''' inserts. setUpdateMode is the one place that sets updateMode and locks or unlocks the code box,
''' so the code box is locked exactly while a stored bank is shown. The account list is bound on
''' Load, and each bank's ACCOUNT_ID selects its entry there.
''' </summary>
Public Class frmBank

    ''' <summary>
    ''' True while a stored bank is shown: Save then updates it and Delete removes it. False for a
    ''' new entry, which Save inserts.
    ''' </summary>
    Dim updateMode As Boolean
    ''' <summary>
    ''' One BankDao serves the list, the single-bank fetch, and the save and delete calls.
    ''' </summary>
    Dim dao As New BankDao

    Private Sub frmBank_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        Try
            ' The bank's account in the chart of accounts: the account its disbursements post to.
            cboAccount.DataSource = New ChartAccountDao().getActiveChartOfAccoutList()
            cboAccount.DisplayMember = "NAME"
            cboAccount.ValueMember = "CODE"
            ' Binding would select the first account by default; -1 leaves no account chosen for a
            ' new bank.
            cboAccount.SelectedIndex = -1
        Catch ex As Exception
            MsgBox("Error loading accounts. " & ex.Message)
        End Try
        LoadList()
    End Sub

    ''' <summary>
    ''' False starts a new entry (the menu opens the screen so); True keeps the bank shown for a
    ''' change or a delete.
    ''' </summary>
    Public Sub setUpdateMode(ByVal mode As Boolean)
        updateMode = mode
        ' The code box is locked in update mode, so the stored code cannot be changed through an
        ' update.
        txtCode.Enabled = Not mode
        If Not mode Then
            ' The True branch clears nothing, so the record just loaded or saved stays on screen.
            For Each t As TextBox In {txtCode, txtName, txtBranch, txtAddress, txtAccountNumber, txtAccountName, txtDepositForm, txtDepositForm2, txtDepositForm3}
                t.Text = ""
            Next
            ' A bound list keeps a chosen item on the first reset; the second one clears it.
            cboAccount.SelectedIndex = -1
            cboAccount.SelectedIndex = -1
            chkCustomerBank.Checked = False
            txtCode.Focus()
        End If
    End Sub

    Sub LoadList()
        Try
            Data.DataSource = dao.getBankList()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A click on a row of the list shows that bank for a change or a delete.
    ''' </summary>
    Private Sub Data_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Try
            ' The full record is fetched by the row's CODE rather than read from the grid's cells.
            Dim dt As DataTable = dao.getBank(Data("CODE", e.RowIndex).Value.ToString)
            If dt.Rows.Count > 0 Then
                With dt.Rows(0)
                    txtCode.Text = .Item("CODE").ToString
                    txtName.Text = .Item("NAME").ToString
                    txtBranch.Text = .Item("BRANCH").ToString
                    txtAddress.Text = .Item("ADDRESS").ToString
                    cboAccount.SelectedValue = .Item("ACCOUNT_ID").ToString
                    txtAccountNumber.Text = .Item("ACCOUNT_NUMBER").ToString
                    txtAccountName.Text = .Item("ACCOUNT_NAME").ToString
                    txtDepositForm.Text = .Item("DEPOSIT_FORM").ToString
                    txtDepositForm2.Text = .Item("DEPOSIT_FORM_2").ToString
                    txtDepositForm3.Text = .Item("DEPOSIT_FORM_3").ToString
                    ' The stored flag is assigned straight to Checked, so it is implicitly
                    ' converted to a Boolean.
                    chkCustomerBank.Checked = .Item("CUSTOMER_BANK")
                End With
                ' Called after the fields are filled, because the True branch keeps them and only
                ' locks the code.
                setUpdateMode(True)
            End If
        Catch ex As Exception
            MsgBox("Error loading bank. " & ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If txtCode.Text.Trim = "" Then
            MsgBox("Code is required", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        ElseIf txtName.Text.Trim = "" Then
            MsgBox("Name is required", MsgBoxStyle.Exclamation)
            txtName.Focus()
        ElseIf Not updateMode AndAlso recordexist(txtCode.Text.Trim.ToUpper, "BANK", "CODE") Then
            MsgBox("Bank code already is used", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        Else
            Try
                ' With no account chosen, SelectedValue is Nothing and an empty string is saved as
                ' the account.
                Dim account As String = If(cboAccount.SelectedValue, "")
                If updateMode Then
                    dao.updateBank(txtCode.Text.Trim.ToUpper, txtName.Text.Trim.ToUpper, txtBranch.Text.Trim.ToUpper, txtAddress.Text.Trim.ToUpper, account,
                                   txtAccountNumber.Text.Trim, txtAccountName.Text.Trim.ToUpper, txtDepositForm.Text.Trim, txtDepositForm2.Text.Trim, txtDepositForm3.Text.Trim, chkCustomerBank.Checked)
                    MsgBox("Bank updated", MsgBoxStyle.Information)
                Else
                    dao.saveBank(txtCode.Text.Trim.ToUpper, txtName.Text.Trim.ToUpper, txtBranch.Text.Trim.ToUpper, txtAddress.Text.Trim.ToUpper, account,
                                 txtAccountNumber.Text.Trim, txtAccountName.Text.Trim.ToUpper, txtDepositForm.Text.Trim, txtDepositForm2.Text.Trim, txtDepositForm3.Text.Trim, chkCustomerBank.Checked)
                    MsgBox("Bank saved", MsgBoxStyle.Information)
                    ' After an insert the fields stay and the code locks, so another Save updates
                    ' this bank.
                    setUpdateMode(True)
                End If
                LoadList()
            Catch ex As Exception
                MsgBox("Error saving bank. " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Not updateMode Then Return
        If MsgBox("Sure to delete?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                dao.deleteBank(txtCode.Text.Trim.ToUpper)
                MsgBox("Bank deleted.", MsgBoxStyle.Information)
                ' After a delete the form is cleared for a new entry before the list is reloaded.
                setUpdateMode(False)
                LoadList()
            Catch ex As Exception
                MsgBox("Error deleting bank. " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        setUpdateMode(False)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

End Class
