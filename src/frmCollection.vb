''' <summary>
''' Collection summary (CS) entry: the invoices a collector collected, with cash, check and the
''' deduction (adjustment code and type) taken on each. Posting applies the lines to the invoices'
''' receivables (CSPOST).
''' </summary>
Public Class frmCollection
    ''' <summary>
    ''' One BaseDao serves every query and stored procedure call on this form.
    ''' </summary>
    Dim dao As New BaseDao
    ''' <summary>
    ''' The lines of the current summary from CSSELECTITEM; the grid is bound to it, and lines() and
    ''' save read the rows from this table.
    ''' </summary>
    Dim table As DataTable

    Private Sub frmCollection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ' blank also reloads the lines with an empty number, so the grid starts with the columns
        ' of CSSELECTITEM's result.
        blank()
    End Sub

    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    ''' <summary>
    ''' Resets to a new summary: number unlocked, agent cleared, today's date, and the lines
    ''' reloaded for the now empty number.
    ''' </summary>
    Sub blank()
        txtNo.Text = ""
        txtNo.Enabled = True
        txtSMCode.Text = ""
        date1.Value = Date.Now
        LoadItem()
    End Sub

    Sub LoadItem()
        Try
            ' The whole table is replaced, so any edits in the grid that were not saved are
            ' dropped on each reload.
            table = dao.querySP("CSSELECTITEM", New Dictionary(Of String, Object) From {{"@CSNO", no()}})
            dataCS.DataSource = table
            ' Columns filled from lookups are made read-only; the invoice, amounts, adjustment
            ' codes and remarks stay editable.
            For Each col As String In {"CUSTCODE", "CUSTNAME", "BALANCE", "DESCRIPT"}
                dataCS.Columns(col).ReadOnly = True
            Next
            ' keep is called after each new binding, and the Save button calls drop before its
            ' checks and keep again after them.
            EntryLines.keep(dataCS)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Header of a saved summary; its number is then locked so a save replaces its lines.
    ''' </summary>
    Public Sub LoadUpdate()
        Try
            Dim head As DataTable = dao.querySP("CSSELECTHEAD", New Dictionary(Of String, Object) From {{"@CSNO", no()}})
            If head.Rows.Count > 0 Then
                date1.Value = head.Rows(0)("CSDATE")
                txtSMCode.Text = head.Rows(0)("SMCODE").ToString
                ' Locking the number marks a saved summary: Save then skips the "already exist"
                ' check and replaces its lines.
                txtNo.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter And no() <> "" Then
            ' A posted summary is refused; otherwise the header and then its lines are loaded.
            If recordIsPosted(no(), "CS", "CSNO", "POSTINGL", "1") Then
                MsgBox("Collection summary # " & no() & " is already posted", MsgBoxStyle.Exclamation)
            Else
                LoadUpdate()
                LoadItem()
                txtSMCode.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the customer and the balance of the invoice typed in the current row.
    ''' </summary>
    Public Sub LoadInvoice()
        ' The row is the one whose INVOICE cell was just edited.
        Dim r As Integer = dataCS.CurrentCell.RowIndex
        Dim inv As DataTable = dao.querySP("INVOICEBALANCESELECT", New Dictionary(Of String, Object) From {{"@INVOICE", Convert.ToString(dataCS.CurrentCell.Value).ToUpper.Trim}})
        ' An unknown invoice blanks the typed cell and leaves the row's other columns as they
        ' were.
        If inv.Rows.Count = 0 Then
            MsgBox("Invoice not found", MsgBoxStyle.Exclamation)
            dataCS.CurrentCell.Value = ""
        Else
            For Each col As String In {"INVOICE", "CUSTCODE", "CUSTNAME", "BALANCE"}
                ' INVOICE is written back from the lookup too, so the cell holds the stored number
                ' rather than the typed text.
                dataCS(col, r).Value = inv.Rows(0)(col)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills the description and type of the adjustment code in the current row; frmAdjSearch
    ''' calls it after writing the code it found.
    ''' </summary>
    Public Sub LoadAdjDescript()
        Dim r As Integer = dataCS.CurrentCell.RowIndex
        Dim code As String = Convert.ToString(dataCS("ADJNO", r).Value).ToUpper.Trim
        Dim adj As DataTable = dao.querySP("ADJSELECT", New Dictionary(Of String, Object) From {{"@ADJNO", code}})
        ' A blank code is cleared silently; only a non-empty code that is not found gets a
        ' warning.
        If adj.Rows.Count = 0 And code <> "" Then MsgBox("Adjustment code not found", MsgBoxStyle.Exclamation)
        ' Example: "a1" found gives ADJNO "A1" with its description and type; a code that is not
        ' found clears all three cells.
        dataCS("ADJNO", r).Value = If(adj.Rows.Count > 0, code, "")
        dataCS("DESCRIPT", r).Value = If(adj.Rows.Count > 0, adj.Rows(0)("DESCRIPT").ToString, "")
        dataCS("ADJTYPENO", r).Value = If(adj.Rows.Count > 0, adj.Rows(0)("ADJTYPENO").ToString, "")
    End Sub

    Private Sub dataCS_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dataCS.CellEndEdit
        Select Case dataCS.Columns(e.ColumnIndex).Name.ToUpper
            ' A blank invoice cell is not looked up.
            Case "INVOICE" : If Convert.ToString(dataCS.CurrentCell.Value).Trim <> "" Then LoadInvoice()
            Case "ADJNO" : LoadAdjDescript()
        End Select
    End Sub

    ''' <summary>
    ''' F2 browses the adjustment codes in the ADJNO column and the adjustment types in the
    ''' ADJTYPENO column; the search writes its choice into the current cell.
    ''' </summary>
    Private Sub dataCS_KeyDown(sender As Object, e As KeyEventArgs) Handles dataCS.KeyDown
        ' Both searches are opened modally in "CS" mode and write their choice into this grid's
        ' current cell.
        If e.KeyCode = Keys.F2 And dataCS.CurrentCell IsNot Nothing Then
            Select Case dataCS.Columns(dataCS.CurrentCell.ColumnIndex).Name.ToUpper
                Case "ADJNO"
                    frmAdjSearch.txtmode.Text = "CS"
                    frmAdjSearch.ShowDialog()
                Case "ADJTYPENO"
                    frmADJTYPESEARCH.txtMode.Text = "CS"
                    frmADJTYPESEARCH.ShowDialog()
            End Select
        End If
    End Sub

    Private Function lines() As List(Of DataRow)
        ' The lines that count: rows not deleted in the table and with a non-blank invoice; rows
        ' left with an empty invoice are skipped by the checks and by save.
        Return table.Rows.Cast(Of DataRow).Where(Function(row) row.RowState <> DataRowState.Deleted AndAlso row("INVOICE").ToString.Trim <> "").ToList
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' EndEdit commits the cell still being typed so the checks and save see its value.
        dataCS.EndEdit()
        EntryLines.drop(dataCS)
        If no() = "" Then
            MsgBox("CS no is required", MsgBoxStyle.Exclamation)
            txtNo.Focus()
        ElseIf recordexist(txtSMCode.Text.ToUpper.Trim, "AGENT", "SMCODE") = False Then
            MsgBox("Agent code not found", MsgBoxStyle.Exclamation)
            txtSMCode.Focus()
        ElseIf lines.Count = 0 Then
            MsgBox("Unable to save, no invoice found", MsgBoxStyle.Exclamation)
        ElseIf lines.Any(Function(row) Not recordexist(row("INVOICE").ToString.ToUpper.Trim, "ACC_MASTER_INVOICE", "INVOICE")) Then
            MsgBox("Unable to save, invalid invoice found", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "CS", "CSNO", "POSTINGL", "1") Then
            MsgBox("Unable to save, collection summary already posted", MsgBoxStyle.Exclamation)
        ElseIf txtNo.Enabled And recordexist(no(), "CS", "CSNO") Then
            MsgBox("Unable to save, CS no already exist", MsgBoxStyle.Exclamation)
        Else
            save()
        End If
        ' keep runs after every path, whether saved or refused.
        EntryLines.keep(dataCS)
    End Sub

    ''' <summary>
    ''' Replaces the unposted lines of the summary with the grid's rows, numbered from 1.
    ''' </summary>
    Sub save()
        Try
            ' CSDELETE first clears the summary's stored lines and each kept row is then added
            ' again, so a save replaces lines rather than appending them.
            dao.executeSP("CSDELETE", New Dictionary(Of String, Object) From {{"@CSNO", no()}})
            Dim i As Integer = 0
            For Each row As DataRow In lines()
                ' @NUM counts only kept rows: three rows with an invoice are numbered 1, 2 and 3
                ' even if blank rows lie between them.
                i += 1
                ' Amounts go through Val, so "1500.50" becomes 1500.5 and a blank cell 0; the date
                ' is sent as yyyy-MM-dd text.
                dao.executeSP("CSADD", New Dictionary(Of String, Object) From {
                    {"@CSNO", no()}, {"@CSDATE", Format(date1.Value, "yyyy-MM-dd")}, {"@SMCODE", txtSMCode.Text.ToUpper.Trim},
                    {"@NUM", i}, {"@INVOICE", row("INVOICE").ToString.ToUpper.Trim}, {"@CASH", Val(row("CASH").ToString)},
                    {"@CHECK_AMOUNT", Val(row("CHECK_AMOUNT").ToString)}, {"@ADJNO", row("ADJNO").ToString.ToUpper.Trim},
                    {"@ADJTYPENO", row("ADJTYPENO").ToString.ToUpper.Trim}, {"@ADJUSTMENT", Val(row("ADJUSTMENT").ToString)},
                    {"@REMARKS", row("REMARKS").ToString}, {"@USERID", UserId}, {"@USERNAME", UserName}})
            Next
            ' The number is locked after the save so the next save replaces these lines.
            txtNo.Enabled = False
            LoadItem()
            MsgBox("Collection summary saved", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        frmCSPost.ShowDialog()
    End Sub

    ''' <summary>
    ''' True only when CSPOST ran without error; a summary not yet saved or already posted gets a
    ''' message and False.
    ''' </summary>
    Private Function post() As Boolean
        If recordexist(no(), "CS", "CSNO") = False Then
            MsgBox("No record found to post, save first", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "CS", "CSNO", "POSTINGL", "1") Then
            MsgBox("Collection summary # " & no() & " is already posted", MsgBoxStyle.Exclamation)
        Else
            Try
                dao.executeSP("CSPOST", New Dictionary(Of String, Object) From {{"@CSNO", no()}, {"@USERID", UserId}, {"@USERNAME", UserName}})
                MsgBox("Collection summary posted", MsgBoxStyle.Information)
                Return True
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
        Return False
    End Function

    Public Sub PostINV()
        ' The form is cleared only after a successful post.
        If post() Then blank()
    End Sub

    ''' <summary>
    ''' Posts, then shows the summary's report.
    ''' </summary>
    Public Sub PosPrint()
        ' The number is read before posting because blank clears txtNo once the post succeeds.
        Dim csno As String = no()
        If post() Then
            blank()
            With frmCSReport
                .Visible = True
                .BringToFront()
                ' The report is printed for the number saved before the form was cleared.
                .Print(csno)
            End With
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        blank()
        txtNo.Focus()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
End Class
