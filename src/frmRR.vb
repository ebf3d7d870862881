''' <summary>
''' Remittance (RR) entry: the payments a collector turns over, one row per invoice paid (mode of
''' payment, check details, amount, or an adjustment code). The grid stays disabled until a
''' remittance number is entered.
''' </summary>
Public Class frmRR
    Dim dao As New BaseDao
    Dim rrDao As New RemittanceDao
    Dim userDao As New UserDao
    ''' <summary>
    ''' The DataTable bound to the grid. lines() and save read the grid's edits through it. Each
    ''' loadRR replaces it, and rows not yet saved are lost then.
    ''' </summary>
    Dim table As DataTable

    Private Sub frmRR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        date1.Value = Date.Now
        ' loadRR enables the grid, so it is disabled again right after; it stays off until a
        ' number is entered.
        loadRR()
        data.Enabled = False
    End Sub

    ''' <summary>
    ''' Every query and check uses this upper-cased, trimmed form, so a number typed in lower case
    ''' or with spaces matches the stored one.
    ''' </summary>
    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        ' For an unposted number, the head is loaded first, then the lines. For a number not yet
        ' saved, LoadUpdate finds no head and leaves txtNo enabled, so the entry counts as a new
        ' remittance.
        If e.KeyCode = Keys.Enter And no() <> "" Then
            If recordIsPosted(no(), "RR", "RRNO", "POSTINGL", "1") Then
                MsgBox("Remittance # " & no() & " is already posted", MsgBoxStyle.Exclamation)
            Else
                LoadUpdate()
                loadRR()
                txtSMCode.Focus()
            End If
        End If
    End Sub

    Public Sub LoadUpdate()
        Try
            Dim head As DataTable = dao.querySP("RRSELECTHEAD", New Dictionary(Of String, Object) From {{"@RRNO", no()}})
            If head.Rows.Count > 0 Then
                date1.Value = head.Rows(0)("RRDATE")
                txtSMCode.Text = head.Rows(0)("SMCODE").ToString
                ' A disabled txtNo marks a saved remittance. The duplicate-number check in Button2
                ' and the date check in dateAllowed both test txtNo.Enabled.
                txtNo.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the payment lines of the number in txtNo (none for a new one) and enables the grid.
    ''' </summary>
    Public Sub loadRR()
        Try
            table = dao.querySP("RRSELECTITEM", New Dictionary(Of String, Object) From {{"@RRNO", no()}})
            data.DataSource = table
            ' Line number and customer fields come from the database or from LoadInvoice, not from
            ' typing.
            For Each col As String In {"NUM", "CUSTCODE", "CUSTNAME"}
                data.Columns(col).ReadOnly = True
            Next
            EntryLines.keep(data)
            ' The grid is enabled only when the lines loaded; after an error it is left as it was.
            data.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Public Sub LoadInvoice()
        ' The row is taken before the lookup, and the typed invoice is read from the current cell.
        Dim r As Integer = data.CurrentCell.RowIndex
        Dim inv As DataTable = dao.querySP("INVOICEBALANCESELECT", New Dictionary(Of String, Object) From {{"@INVOICE", Convert.ToString(data.CurrentCell.Value).ToUpper.Trim}})
        If inv.Rows.Count = 0 Then
            MsgBox("Invoice not found", MsgBoxStyle.Exclamation)
            ' An unknown invoice is blanked, so lines() leaves that row out when saving.
            data.CurrentCell.Value = ""
        Else
            For Each col As String In {"INVOICE", "CUSTCODE", "CUSTNAME"}
                ' Overwrites the typed invoice with the stored one and fills the customer fields
                ' of the same row.
                data(col, r).Value = inv.Rows(0)(col)
            Next
        End If
    End Sub

    Private Sub data_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles data.CellEndEdit
        ' Looks the invoice up only after an edit of the INVOICE column that leaves it nonblank.
        If data.Columns(e.ColumnIndex).Name.ToUpper = "INVOICE" AndAlso Convert.ToString(data.CurrentCell.Value).Trim <> "" Then LoadInvoice()
    End Sub

    Private Function lines() As List(Of DataRow)
        ' Deleted rows are skipped first, because reading a column of a deleted DataRow throws.
        ' Rows with a blank invoice are left out as well. Example: three rows, one deleted and one
        ' blank, give one line.
        Return table.Rows.Cast(Of DataRow).Where(Function(row) row.RowState <> DataRowState.Deleted AndAlso row("INVOICE").ToString.Trim <> "").ToList
    End Function

    ''' <summary>
    ''' A saved remittance of another day than the server's changes only with the
    ''' RR_DATE_UPDATE role, as its deletion does.
    ''' </summary>
    Private Function dateAllowed() As Boolean
        ' txtNo still enabled means a remittance not yet saved, which passes without a query.
        ' OrElse stops at the first true test, so the server date and the role are read only when
        ' needed.
        If txtNo.Enabled OrElse DateUtil.sameDate(New UtilDao().getServerDate, rrDao.getRRDate(no())) OrElse userDao.canUpdateRemittanceOnDifferentDate() Then
            Return True
        End If
        MsgBox("Update of Remittance on different date is not allowed", MsgBoxStyle.Exclamation)
        Return False
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Commits the cell being edited, so the table holds it before the checks read it.
        data.EndEdit()
        EntryLines.drop(data)
        ' The checks run in this order. The first that fails shows its message and nothing is
        ' saved.
        If no() = "" Then
            MsgBox("RR no is required", MsgBoxStyle.Exclamation)
            txtNo.Focus()
        ElseIf recordexist(txtSMCode.Text.ToUpper.Trim, "AGENT", "SMCODE") = False Then
            MsgBox("Agent code not found", MsgBoxStyle.Exclamation)
            txtSMCode.Focus()
        ElseIf lines.Count = 0 Then
            MsgBox("Unable to save, no payment found", MsgBoxStyle.Exclamation)
        ElseIf lines.Any(Function(row) Not recordexist(row("INVOICE").ToString.ToUpper.Trim, "ACC_MASTER_INVOICE", "INVOICE")) Then
            MsgBox("Unable to save, invalid invoice found", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "RR", "RRNO", "POSTINGL", "1") Then
            MsgBox("Unable to save, remittance already posted", MsgBoxStyle.Exclamation)
        ElseIf txtNo.Enabled And recordexist(no(), "RR", "RRNO") Then
            MsgBox("Unable to save, RR no already exist", MsgBoxStyle.Exclamation)
        ElseIf dateAllowed() Then
            save()
        End If
        EntryLines.keep(data)
    End Sub

    ''' <summary>
    ''' Replaces every line of the remittance with the grid's rows, numbered from 1. A blank check
    ''' date is stored as NULL, a blank bank as NULL (a cash payment).
    ''' </summary>
    Sub save()
        Try
            ' All stored lines are deleted and the grid's lines re-added, so NUM becomes the grid
            ' order. Example: after the second of three lines is voided and the rest saved, the
            ' former third line is stored as 2.
            rrDao.delete(no())
            Dim i As Integer = 0
            For Each row As DataRow In lines()
                i += 1
                ' The date goes as yyyy-MM-dd text. Val reads the leading number of the amount, so
                ' "12abc" gives 12 and non-numeric text gives 0. A check date that is not a date
                ' goes as an empty string.
                dao.executeSP("RRADD", New Dictionary(Of String, Object) From {
                    {"@RRNO", no()}, {"@RRDATE", Format(date1.Value, "yyyy-MM-dd")}, {"@SMCODE", txtSMCode.Text.ToUpper.Trim},
                    {"@NUM", i}, {"@INVOICE", row("INVOICE").ToString.ToUpper.Trim}, {"@MPNO", row("MPNO").ToString.ToUpper.Trim},
                    {"@CHECKNO", row("CHECKNO").ToString.Trim}, {"@BANK_CODE", row("BANK_CODE").ToString.ToUpper.Trim},
                    {"@BRANCH", row("BRANCH").ToString.Trim},
                    {"@CHECKDATE", If(IsDate(row("CHECKDATE").ToString), Format(CDate(row("CHECKDATE")), "yyyy-MM-dd"), "")},
                    {"@AMOUNT", Val(row("AMOUNT").ToString)}, {"@ADJNO", row("ADJNO").ToString.ToUpper.Trim},
                    {"@REMARKS", row("REMARKS").ToString}, {"@USERID", UserId}, {"@USERNAME", UserName}})
            Next
            ' Locks the number, so later saves replace this remittance. loadRR then shows the
            ' stored lines with their new numbers.
            txtNo.Enabled = False
            loadRR()
            MsgBox("Remittance saved", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Posting needs the role, a saved record that is not yet posted, and a confirmation.
        ' Afterwards newRR clears the form for the next entry.
        If userDao.canPostRemittance() = False Then
            MsgBox("Access denied", MsgBoxStyle.Exclamation)
        ElseIf recordexist(no(), "RR", "RRNO") = False Then
            MsgBox("No record found to post, save first", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "RR", "RRNO", "POSTINGL", "1") Then
            MsgBox("Remittance # " & no() & " is already posted", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Post remittance # " & no() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                dao.executeSP("RRPOST", New Dictionary(Of String, Object) From {{"@RRNO", no()}, {"@USERID", UserId}, {"@USERNAME", UserName}})
                MsgBox("Remittance posted", MsgBoxStyle.Information)
                newRR()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Voids the selected saved payment (RR_VOID) and reloads the lines.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Only rows read from the database carry a numeric NUM. Rows added in the grid since the
        ' last save cannot be voided.
        If data.CurrentRow Is Nothing OrElse data.CurrentRow.IsNewRow OrElse Not IsNumeric(Convert.ToString(data("NUM", data.CurrentRow.Index).Value)) Then
            MsgBox("No saved payment selected", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "RR", "RRNO", "POSTINGL", "1") Then
            MsgBox("Remittance # " & no() & " is already posted", MsgBoxStyle.Exclamation)
        ElseIf dateAllowed() AndAlso MsgBox("Void this payment?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                Dim r As Integer = data.CurrentRow.Index
                ' The payment is found by remittance number, invoice and line number. The reload
                ' that follows replaces the table, which drops unsaved grid edits.
                rrDao.deleteSinglePayment(no(), data("INVOICE", r).Value.ToString, CInt(data("NUM", r).Value))
                loadRR()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds an adjustment payment for the selected row's invoice through frmRRAdj.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' frmRRAdj reads the invoice of frmRR's current row when it loads, so that row must exist
        ' and have an invoice.
        If data.CurrentRow Is Nothing OrElse Convert.ToString(data("INVOICE", data.CurrentRow.Index).Value).Trim = "" Then
            MsgBox("Select an invoice first", MsgBoxStyle.Exclamation)
        Else
            ' Shown modally, so the selected row cannot change while the adjustment is entered.
            frmRRAdj.ShowDialog()
        End If
    End Sub

    Sub newRR()
        ' no() becomes blank, so loadRR loads no lines. The grid is disabled again after it until
        ' a number is entered.
        txtNo.Text = ""
        txtNo.Enabled = True
        txtSMCode.Text = ""
        date1.Value = Date.Now
        loadRR()
        data.Enabled = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        newRR()
        txtNo.Focus()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Me.Close()
    End Sub
End Class
