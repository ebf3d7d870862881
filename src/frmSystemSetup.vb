' A settings form, shown as an MDI child of frmMain, that loads and saves system-wide options:
' server and client automatic update, the unpaid-invoice count and excluded terms used for
' customer blocking, negative inventory, and the loading-summary delivery date. Server-wide values
' go through SetupDao, while the update location and client flag go through LocalSetupDao. On
' load, each section is filled by its own loader. Each button then writes back one section, and
' most of its savers choose between saveSetup and updateSetup by whether getSetup returned rows.
Imports System.Data.SQLite

Public Class frmSystemSetup
    ''' <summary>
    ''' Shared by every loader and saver for server-wide settings, keyed by SetupDao constants.
    ''' </summary>
    Private dao As SetupDao = New SetupDao()
    ''' <summary>
    ''' Reads and writes settings grouped under LocalSetupDao group keys and matched by row name.
    ''' </summary>
    Private localDao As LocalSetupDao = New LocalSetupDao()
    ''' <summary>
    ''' loadTerms has no handler of its own, so an error there leaves Load before the inventory and
    ''' delivery-date checkboxes are read.
    ''' </summary>
    Private Sub frmSystemSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        loadServerAutoUpdate()
        loadClientAutoUpdate()
        loadInvoiceCount()
        loadTerms()
        loadInventory()
        LoadDeliveryDate()
    End Sub

    Private Sub loadServerAutoUpdate()
        ' Reset first so a failed read leaves the box unchecked rather than holding a previous
        ' value.
        checkServerAutoUpdate.Checked = False
        Try
            checkServerAutoUpdate.Checked = dao.getBoolean(SetupDao.KEY_AUTO_UPDATE)
        Catch ex As Exception
            MsgBox("Error loading server auto update setup. " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub loadClientAutoUpdate()
        txtUpdateLocation.Text = ""
        checkClientAutoUpdate.Checked = False

        Try
            Dim updaterSetup As DataTable = localDao.getSetupByGroup(LocalSetupDao.KEY_UPDATE_GROUP)
            If updaterSetup.Rows.Count > 0 Then
                For Each row As DataRow In updaterSetup.Rows
                    If row("NAME").ToString.Equals(LocalSetupDao.KEY_UPDATE_SERVER) Then txtUpdateLocation.Text = row("TEXT_VALUE")
                    ' Trimmed and compared without case, so "true" or " True " checks the box and
                    ' any other text, empty included, leaves it unchecked. Rows with other names
                    ' are skipped; if a name repeats, the last row wins.
                    If row("NAME").ToString.Equals(LocalSetupDao.KEY_IS_AUTO_UPDATE) Then checkClientAutoUpdate.Checked = (String.Compare("TRUE", row("TEXT_VALUE").ToString.Trim, True) = 0)
                Next
            End If
        Catch ex As Exception
            MsgBox("Error loading local updater setuup. " & ex.Message)
        End Try

    End Sub

    Private Sub loadInvoiceCount()
        txtInvCount.Text = ""
        Try
            txtInvCount.Text = dao.getString(SetupDao.KEY_CUSTOMER_BLOCK_INVOICE_COUNT)
        Catch ex As Exception
            MsgBox("Error loading allowed unpaind invoice count. " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub checkServerAutoUpdate_CheckedChanged(sender As Object, e As EventArgs) Handles checkServerAutoUpdate.CheckedChanged
        ' Also fires during load when loadServerAutoUpdate sets the box to true. The disabled
        ' client box keeps its state and is still saved by saveClientAutoUpdate.
        checkClientAutoUpdate.Enabled = Not checkServerAutoUpdate.Checked
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' The location is demanded even when both automatic update boxes are unchecked.
        If String.IsNullOrEmpty(txtUpdateLocation.Text.Trim) Then
            MsgBox("Update location is required", MsgBoxStyle.Exclamation)
            txtUpdateLocation.Focus()
            Return
        End If

        Try
            ' The server value is stored before the local ones, so if the local save throws, the
            ' server setting has already changed.
            saveServerAutoUpdate()
            saveClientAutoUpdate()
            MsgBox("Automatic update settings saved", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Error saving automatic update settings. " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub saveServerAutoUpdate()
        Dim setting As DataTable = dao.getSetup(SetupDao.KEY_AUTO_UPDATE)
        Dim value As String = "FALSE"
        If checkServerAutoUpdate.Checked Then value = "TRUE"
        ' No rows back from getSetup means the key has never been stored, so it is inserted;
        ' otherwise the existing row is updated. The value is always the string TRUE or FALSE.
        If setting Is Nothing Or setting.Rows.Count <= 0 Then
            dao.saveSetup(SetupDao.KEY_AUTO_UPDATE, "", "AUTO UPDATE", "AUTO UPDATE", True, SetupDao.KEY_AUTO_UPDATE, value)
        Else
            dao.updateSetup(SetupDao.KEY_AUTO_UPDATE, "", "AUTO UPDATE", "AUTO UPDATE", True, SetupDao.KEY_AUTO_UPDATE, value)
        End If
    End Sub

    Private Sub saveClientAutoUpdate()
        Dim value As String = "FALSE"
        If checkClientAutoUpdate.Checked Then value = "TRUE"

        ' No lookup is done here. Both rows go under KEY_UPDATE_GROUP, which is where
        ' loadClientAutoUpdate finds them again by name.
        localDao.saveOrUpdateSetup(LocalSetupDao.KEY_UPDATE_SERVER, "Updater server", "Updater server", txtUpdateLocation.Text.Trim, LocalSetupDao.KEY_UPDATE_GROUP)
        localDao.saveOrUpdateSetup(LocalSetupDao.KEY_IS_AUTO_UPDATE, LocalSetupDao.KEY_IS_AUTO_UPDATE, LocalSetupDao.KEY_IS_AUTO_UPDATE, value, LocalSetupDao.KEY_UPDATE_GROUP)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The empty check runs before parsing so each case gets its own message. Only when both
        ' pass are the count and the term list saved.
        If String.IsNullOrEmpty(txtInvCount.Text.Trim) Then
            MsgBox("Invoice count is required", MsgBoxStyle.Exclamation)
            txtInvCount.Focus()
        ElseIf Not validInvoiceCount() Then
            MsgBox("Invoice count needs to be a whole number", MsgBoxStyle.Exclamation)
            txtInvCount.Focus()
        Else
            Try
                ' The count is saved before the exclude list is rewritten, and the catch shows a
                ' fixed message without the exception text.
                saveCustomerBlocking()
                saveTermsExclude()
                MsgBox("Customer blocking setting saved", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Problem applying setting", MsgBoxStyle.Exclamation)
            End Try

        End If
    End Sub

    Private Sub saveCustomerBlocking()
        Dim setting As DataTable = dao.getSetup(SetupDao.KEY_CUSTOMER_BLOCK_INVOICE_COUNT)
        If setting Is Nothing Or setting.Rows.Count <= 0 Then
            dao.saveSetup(SetupDao.KEY_CUSTOMER_BLOCK_INVOICE_COUNT, "INVOICE", "UNPAID INV CNT", "UNPAID INV CNT", True, SetupDao.KEY_CUSTOMER_BLOCK_INVOICE_COUNT, txtInvCount.Text.Trim)
        Else
            dao.updateSetup(SetupDao.KEY_CUSTOMER_BLOCK_INVOICE_COUNT, "INVOICE", "UNPAID INV CNT", "UNPAID INV CNT", True, SetupDao.KEY_CUSTOMER_BLOCK_INVOICE_COUNT, txtInvCount.Text.Trim)
        End If
    End Sub

    Private Function validInvoiceCount() As Boolean
        validInvoiceCount = False
        Try
            Dim count As Object = txtInvCount.Text
            ' Only the success flag is used; the parsed number is discarded and the trimmed text
            ' is stored as typed. With default integer parsing, "5" and "-2" pass, while "2.5" and
            ' "five" fail.
            If Integer.TryParse(txtInvCount.Text, count) Then
                validInvoiceCount = True
            End If
        Catch ex As Exception

        End Try
    End Function

    Private Sub loadTerms()
        Dim terms As New TermsDao
        Dim data As DataTable = terms.getTermsExclude()
        checkListTerms.Items.Clear()
        If data.Rows.Count > 0 Then
            For Each row As DataRow In data.Rows
                Dim selected As Boolean = False
                ' Only a SELECTED value of "1" starts the term checked, and each item's text is
                ' its CODE.
                If String.Compare("1", row("SELECTED")) = 0 Then selected = True
                checkListTerms.Items.Add(row("CODE"), selected)
            Next
        End If
    End Sub

    Public Sub saveTermsExclude()
        Dim daoSetup As SetupDao = New SetupDao()
        ' The whole exclude group is removed and rebuilt from the checked items, so unchecking
        ' everything leaves the group empty.
        daoSetup.deleteGroup(SetupDao.KEY_TERM_EXCLUDE)

        If checkListTerms.CheckedItems.Count > 0 Then
            ' Keys are numbered in checked-list order from 1. With two terms checked, the rows are
            ' KEY_TERM_EXCLUDE1 and KEY_TERM_EXCLUDE2, and the same rows reappear on the next
            ' save.
            Dim index As Integer = 1
            For Each item As Object In checkListTerms.CheckedItems
                saveExcludeTerms(item.ToString, index)
                index = index + 1
            Next
        End If

    End Sub

    Private Sub saveExcludeTerms(term As String, index As Integer)
        Dim daoSetup As SetupDao = New SetupDao()
        ' The group argument is KEY_TERM_EXCLUDE, which is what ties these rows to the deleteGroup
        ' call in saveTermsExclude.
        daoSetup.saveSetup(SetupDao.KEY_TERM_EXCLUDE & index, "CNC", "Exclude Term", "Exclude Term", False, SetupDao.KEY_TERM_EXCLUDE, term)
    End Sub
    Private Sub saveAllowNegativeInventory()
        Dim setting As DataTable = dao.getSetup(SetupDao.KEY_NEGATIVE_INVENTORY)
        Dim value As String = "FALSE"
        If checkNegInvt.Checked Then value = "TRUE"
        ' Same insert-or-update choice as the other boolean savers, stored as TRUE or FALSE under
        ' KEY_NEGATIVE_INVENTORY.
        If setting Is Nothing Or setting.Rows.Count <= 0 Then
            dao.saveSetup(SetupDao.KEY_NEGATIVE_INVENTORY, "INVT", "Allow Negative Inventory", "Allow Negative Inventory", True, SetupDao.KEY_NEGATIVE_INVENTORY, value)
        Else
            dao.updateSetup(SetupDao.KEY_NEGATIVE_INVENTORY, "INVT", "Allow Negative Inventory", "Allow Negative Inventory", True, SetupDao.KEY_NEGATIVE_INVENTORY, value)
        End If
    End Sub

    Private Sub loadInventory()
        checkNegInvt.Checked = False
        Try
            checkNegInvt.Checked = dao.getBoolean(SetupDao.KEY_NEGATIVE_INVENTORY)
        Catch ex As Exception
            MsgBox("Error loading allow negative inventory setup. " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' This path has no Try, so a DAO error here is not caught within this form.
        saveAllowNegativeInventory()
        MsgBox("Inventory setting saved", MsgBoxStyle.Information)
    End Sub

    Private Sub BTN_APPLY_LS_Click(sender As Object, e As EventArgs) Handles BTN_APPLY_LS.Click
        SaveLoadingSummaryDate()
    End Sub

    Private Sub SaveLoadingSummaryDate()
        Dim setting As DataTable = dao.getSetup(SetupDao.KEY_DELIVERY_DATE)
        Dim value As String = "FALSE"
        ' Checked means TRUE, which the message describes as a next-day loading-summary date;
        ' unchecked stores FALSE for today. The message box appears before the row is written.
        If CHECKBOX_DELIVERY_DATE.Checked Then
            value = "TRUE"
            MsgBox("Loading Summary date set to next day", MsgBoxStyle.Information)
        Else
            MsgBox("Loading Summary date set today", MsgBoxStyle.Information)
        End If
        If setting Is Nothing Or setting.Rows.Count <= 0 Then
            dao.saveSetup(SetupDao.KEY_DELIVERY_DATE, "LS", "NEXT DAY", "Next day delivery", True, SetupDao.KEY_DELIVERY_DATE, value)
        Else
            dao.updateSetup(SetupDao.KEY_DELIVERY_DATE, "LS", "NEXT DAY", "Next day delivery", True, SetupDao.KEY_DELIVERY_DATE, value)
        End If
    End Sub
    Private Sub LoadDeliveryDate()
        CHECKBOX_DELIVERY_DATE.Checked = False
        Try
            ' Reset above so a failed getBoolean leaves the box unchecked, matching the other
            ' boolean loaders.
            CHECKBOX_DELIVERY_DATE.Checked = dao.getBoolean(SetupDao.KEY_DELIVERY_DATE)
        Catch ex As Exception
            MsgBox("Error loading summary delivery date. " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
