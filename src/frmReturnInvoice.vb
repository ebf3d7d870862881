''' <summary>
''' Records the return of sales invoices under one reference number: header fields (reference, date,
''' driver, helper, return date) plus a grid bound to the "item" table that RETURNINVOICEITEM fills
''' for the typed reference. Typing a reference either loads an existing record (LoadUpdate for the
''' header, Loaditem for the lines, then txtNo is locked) or, when blank, proposes a number from the
''' ref_RI file or the reference procedure. Each invoice typed into the grid must pass a chain of
''' database checks before its details are filled in. The save buttons validate header and rows,
''' then write all rows in one transaction, replacing the stored rows when txtNo is locked, so
''' txtNo.Enabled serves as the new-versus-update flag throughout. Posting releases each invoice
''' from the loading summary and marks the reference PENDING and posted, with every data method
''' sharing the module-level conn, SQLCommand, DR, DA and DS.
''' </summary>
Public Class frmReturnInvoice
    ''' <summary>
    ''' Holds the text before the first comma of the ref_RI file, as read by SelectTemp; it is reset
    ''' to "" on each read and stays "" when the file is missing.
    ''' </summary>
    Dim ReFTemp As String
    ''' <summary>
    ''' Invoice prefix read once at load and trimmed; CellEndEdit prepends it to typed invoices
    ''' while cbAutoPrefix is checked.
    ''' </summary>
    Dim prefix As String


#Region "Front Controls"

    Private Sub frmReturnInvoice_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.Data.Focus()
        End If
    End Sub

    Private Sub frmReturnInvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Loaditem runs before the column settings below, with txtNo still empty, so the grid is
        ' bound to the procedure's columns before they are looked up by name; a missing column
        ' name would make these lines fail.
        Me.MdiParent = frmMain
        Me.txtdate.Text = FormatDateTime(Date.Now, DateFormat.ShortDate)
        Loaditem()
        With Data
            .Columns("num").Visible = False
            .Columns("sm").Visible = False
            .Columns("custcode").Visible = False
            .Columns("invdate").ReadOnly = True
            .Columns("reason").ReadOnly = True
            .Columns("deldate").ReadOnly = True
            .Columns("sm").ReadOnly = True
            .Columns("smname").ReadOnly = True
            .Columns("custname").ReadOnly = True
            .Columns("city").ReadOnly = True
            .Columns("province").ReadOnly = True
            .Columns("netamount").ReadOnly = True
            .Columns("discount").ReadOnly = True
            .Columns("status").Visible = False

        End With
        cbAutoPrefix.Checked = True
        ' If the lookup fails or finds no row the prefix is "", and since every string starts with
        ' "" CellEndEdit then never prepends anything.
        prefix = getInvoicePrefix()
        prefix = prefix.Trim()

        ' For a stored prefix "SI" the checkbox reads "Auto Prefix (SI)".
        cbAutoPrefix.Text = "Auto Prefix" + " (" + prefix + ")"
    End Sub
    ''' <summary>
    ''' A new DataSet is built on every call, so the grid, Save, Post and the posting checks all
    ''' read the rows of the latest fill rather than an older table.
    ''' </summary>
    Sub Loaditem()
        Try

            Call OpenConn()
            SQLCommand = New SqlClient.SqlCommand("RETURNINVOICEITEM", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            ' The reference is trimmed and upper-cased the same way Save writes it, so typing
            ' "ri-001 " loads the rows saved as "RI-001".
            SQLCommand.Parameters.AddWithValue("@idno", txtNo.Text.ToString.ToUpper.Trim)
            DA = New SqlClient.SqlDataAdapter()
            DA.SelectCommand = SQLCommand
            DS = New DataSet()
            DA.Fill(DS, "item")
            Data.DataSource = DS.Tables("item")
            ' The grid is passed to EntryLines after binding; the buttons call EntryLines.drop
            ' before validating and EntryLines.keep again afterwards.
            EntryLines.keep(Data)

        Catch ex As Exception
            MsgBox(ex.Message.ToString & " :LoadItem")
        Finally
            conn.Close()
        End Try
    End Sub
    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        ' Enter or Down on an empty box proposes a new reference and resets the header; an unknown
        ' number is kept as a new reference and focus moves to the driver; a known one is loaded
        ' and locked.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If txtNo.Text = "" Then
                Call GetReference()
                Me.txtdate.Text = FormatDateTime(Date.Now, DateFormat.ShortDate)
                txtDCode.Text = ""
                txtDName.Text = ""
                Me.dateRet.Value = (Date.Now)

            Else
                If recordexist(txtNo.Text.ToString.Trim, "return_invoice", "idno") = False Then
                    txtDCode.Focus()

                Else
                    LoadUpdate()
                    Loaditem()
                    ' Disabling txtNo marks the form as editing a stored reference; Save, both
                    ' save buttons and the posting button branch on this.
                    txtNo.Enabled = False
                End If
            End If


        ElseIf e.KeyCode = Keys.Up Then
            Me.dateRet.Focus()
        ElseIf e.KeyCode = Keys.F3 Then
            Me.Data.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Overwrites ref_RI with the current reference so the next GetReference starts from it; when
    ''' the file does not already exist nothing is written and only a message is shown.
    ''' </summary>
    Sub updateTemp()
        Dim strFilePath As String
        Dim sFile As System.IO.StreamWriter
        strFilePath = Application.StartupPath & "\" & "ref_RI"
        If System.IO.File.Exists(strFilePath) Then
            sFile = New System.IO.StreamWriter(strFilePath)
            sFile.Write(txtNo.Text.ToString.Trim)
            sFile.Close()
        Else
            MsgBox("File not Exit")
        End If
    End Sub

    ''' <summary>
    ''' Proposes a reference: the value in ref_RI is reused while it is not yet saved in
    ''' RETURN_INVOICE; once it is used, a new value is fetched from selectReference and written
    ''' back to the file. Example: the file holds "RI-5" and RI-5 is already saved, so txtNo shows
    ''' the procedure's value and the file is updated to it.
    ''' </summary>
    Sub GetReference()
        Call SelectTemp()
        If recordexist(ReFTemp.ToString.Trim, "RETURN_INVOICE", "idno") = True Then
            Call LoadNinvoice()
            Call updateTemp()
        Else
            txtNo.Text = ReFTemp.ToString.Trim
        End If
    End Sub

    Sub LoadNinvoice()
        Try
            Call OpenConn()
            SQLCommand = New SqlClient.SqlCommand("selectReference", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            ' The procedure is always queried with this fixed @idno, independent of the form.
            SQLCommand.Parameters.AddWithValue("@idno", "1011")
            ' The scalar result is trimmed and shown as the proposed reference; on an error the
            ' message is shown and txtNo keeps its previous text.
            txtNo.Text = Trim(SQLCommand.ExecuteScalar).ToString


        Catch ex As Exception
            MsgBox(ex.Message.ToString)

        Finally
            conn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Reads ref_RI whole: each pass appends one line plus vbNewLine to strText and splits the text
    ''' so far on commas, so ReFTemp ends as everything before the first comma. Example: a file
    ''' holding "RI-7" gives "RI-7" followed by a line break, which callers remove with Trim;
    ''' "RI-7,X" gives "RI-7".
    ''' </summary>
    Sub SelectTemp()
        ReFTemp = ""

        Dim arrValue() As String
        Dim strFilePath As String

        Dim strText As String = ""
        Dim i As Integer
        strFilePath = Application.StartupPath & "\" & "ref_RI"

        If System.IO.File.Exists(strFilePath) Then

            Dim objStreamReader As New System.IO.StreamReader(strFilePath)

            Do While objStreamReader.Peek <> -1
                strText = strText & objStreamReader.ReadLine & vbNewLine
                arrValue = strText.Split(",")
                ' Each pass assigns the same first element, so the number of parts does not change
                ' the result.
                For i = 0 To UBound(arrValue)
                    ReFTemp = arrValue(0)

                Next

            Loop

            objStreamReader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fills the header from selectreturninvoicehead; with several rows the last one read wins, and
    ''' with none the fields keep their current values.
    ''' </summary>
    Sub LoadUpdate()
        Try
            Call OpenConn()
            SQLCommand = New SqlClient.SqlCommand("selectreturninvoicehead", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@idno", txtNo.Text.ToString.ToUpper.Trim)
            DR = SQLCommand.ExecuteReader
            If DR.HasRows Then
                While DR.Read
                    txtNo.Text = DR.Item("idno").ToString.ToUpper.Trim
                    txtDCode.Text = DR.Item("drivercode").ToString.ToUpper.Trim
                    txtDName.Text = DR.Item("driverNAME").ToString.ToUpper.Trim
                    txtHelper.Text = DR.Item("helper").ToString.ToUpper.Trim
                    ' The date is shown as short-date text in the current culture; Save converts
                    ' it back with CDate, so the two must use the same culture.
                    txtdate.Text = FormatDateTime(DR.Item("transdate"), DateFormat.ShortDate)
                    ' A null return date fails this assignment and lands in the Catch, leaving the
                    ' later fields untouched.
                    Me.dateRet.Value = DR.Item("RETURNDATE")

                End While
            Else
            End If
            DR.Close()

        Catch ex As Exception
            MsgBox(ex.Message.ToString & " :LoadUpdate")
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' An empty or unknown driver code opens the driver search; a known code fills the name and
    ''' moves on to the helper.
    ''' </summary>
    Private Sub txtDCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtDCode.Text = "" Then
                Call SearchDriver()
            Else
                If recordexist(txtDCode.Text.ToString.ToUpper.Trim, "driver", "drivercode") = True Then
                    Call LoadDriver()
                    txtHelper.Focus()
                Else
                    Call SearchDriver()
                End If

            End If
        ElseIf e.KeyCode = Keys.F3 Then
            Me.Data.Focus()
        End If
    End Sub
    Private Sub SearchDriver()
        With frmDriverSearch
            .txtmodule.Text = "RETURNINVOICE"
            ' ShowDialog blocks this handler until the search form is closed.
            .ShowDialog()
        End With
    End Sub
    ''' <summary>
    ''' Reads the driver by code with a parameter; if several rows match, the last one read sets the
    ''' code and name.
    ''' </summary>
    Sub LoadDriver()
        Try
            Call OpenConn()
            SQLCommand = New SqlClient.SqlCommand("select * from driver where drivercode = @drivercode", conn)
            SQLCommand.Parameters.AddWithValue("@drivercode", txtDCode.Text.ToString.ToUpper.Trim)
            DR = SQLCommand.ExecuteReader
            If DR.HasRows Then
                While DR.Read
                    txtDCode.Text = DR.Item("drivercode").ToString.ToUpper.Trim
                    txtDName.Text = DR.Item("drivername").ToString.ToUpper.Trim
                End While
            End If
            DR.Close()
        Catch ex As Exception
            MsgBox(ex.Message.ToString & " :LoadDriver")
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub txtHelper_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHelper.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty helper keeps focus on the helper box, so Enter does not advance until one
            ' is typed; F3 still reaches the grid.
            If txtHelper.Text = "" Then
                txtHelper.Focus()
            Else

                dateRet.Focus()
            End If

        ElseIf e.KeyCode = Keys.F3 Then
            Me.Data.Focus()
        End If
    End Sub

    Private Sub dateRet_KeyDown(sender As Object, e As KeyEventArgs) Handles dateRet.KeyDown
        If e.KeyCode = Keys.Enter Then


            Data.Focus()

        End If
    End Sub
#Region "Detail Controls"
    ''' <summary>
    ''' Runs after any cell edit, not just the invoice column: the current row's invoice is first
    ''' normalized and prefixed, then the edited column decides which checks run.
    ''' </summary>
    Private Sub Data_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellEndEdit
        ' Value.ToString turns a null cell into "", which skips the prefix step.
        Dim invoiceValue As String = Data(Data.Columns("invoice").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim

        If Not String.IsNullOrEmpty(invoiceValue) And cbAutoPrefix.Checked Then

            ' Comparison is on the upper-cased text, so with prefix "SI" a typed "si123" stays
            ' "SI123" and "123" becomes "SI123".
            If invoiceValue.ToUpper.StartsWith(prefix.ToUpper, StringComparison.Ordinal) Then
            Else
                invoiceValue = prefix + invoiceValue
            End If

        End If
        ' Written back even when unchanged, so the invoice cell always ends trimmed and upper-case
        ' whichever column was edited.
        Data(Data.Columns("invoice").Index, Data.CurrentCell.RowIndex).Value = invoiceValue

        ' Invoice checks run in order: present in SI_HEAD, posted to the loading summary, not
        ' elsewhere in the grid, not in a pending return, not in CS, not in RR. The first failure
        ' shows a message and clears the whole row through BlankItem; only an invoice passing all
        ' of them is filled by LoadInvoice.
        Select Case e.ColumnIndex
            Case Data.Columns("invoice").Index
                If Data(Data.Columns("invoice").Index, Data.CurrentCell.RowIndex).Value.ToString = "" Then
                    MsgBox("Invoice is Required", vbExclamation)
                    Call BlankItem()

                ElseIf recordexist(Data(Data.Columns("invoice").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim, "SI_HEAD", "INVOICE") = False Then
                    MsgBox("Invoice not found", vbExclamation)

                    Call BlankItem()
                ElseIf InvoiceIsLoaded() = False Then
                    MsgBox("Invoice not Loaded or not posted to loading summary", vbExclamation)

                    Call BlankItem()
                ElseIf InvoiceInLIst() = True Then
                    MsgBox("Invoice already in the list", vbExclamation)

                    Call BlankItem()
                ElseIf InvoiceIsPending() = True Then
                    MsgBox("Invoice already in pending list", vbExclamation)
                    Call BlankItem()
                ElseIf recordexist(Data(Data.Columns("invoice").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim, "CS", "INVOICE") = True Then
                    MsgBox("Invoice already in Collection list", vbExclamation)
                    Call BlankItem()
                ElseIf recordexist(Data(Data.Columns("invoice").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim, "RR", "INVOICE") = True Then
                    MsgBox("Invoice already in Remmitance list", vbExclamation)
                    Call BlankItem()
                Else
                    Call LoadInvoice()
                End If
            ' A blank or unknown reason code clears code and reason before opening the search, so
            ' a rejected code never stays with stale reason text; a known code fills the reason.
            Case Data.Columns("r_code").Index
                If Data(Data.Columns("r_code").Index, Data.CurrentCell.RowIndex).Value.ToString = "" Then
                    Data(Data.Columns("r_code").Index, Data.CurrentCell.RowIndex).Value = ""
                    Data(Data.Columns("reason").Index, Data.CurrentCell.RowIndex).Value = ""

                    Call SearchReason()

                ElseIf recordexist(Data(Data.Columns("r_code").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim, "RETURN_reason", "idno") = False Then

                    Data(Data.Columns("r_code").Index, Data.CurrentCell.RowIndex).Value = ""
                    Data(Data.Columns("reason").Index, Data.CurrentCell.RowIndex).Value = ""
                    Call SearchReason()

                Else
                    Call LoadReason()

                End If
        End Select

    End Sub
    ''' <summary>
    ''' Resets every column of the current row: text to "", amounts to 0 and both dates to today's
    ''' "MM/dd/yyyy", so no cell is left null. The blank invoice it leaves is what BlanKfound later
    ''' refuses at save time.
    ''' </summary>
    Sub BlankItem()
        Try
            With Data
                .Item(Data.Columns("invoice").Index, Data.CurrentCell.RowIndex).Value = ""
                .Item(Data.Columns("r_code").Index, Data.CurrentCell.RowIndex).Value = ""
                .Item(Data.Columns("reason").Index, Data.CurrentCell.RowIndex).Value = ""
                .Item(Data.Columns("invdate").Index, Data.CurrentCell.RowIndex).Value = Format(Date.Now, "MM/dd/yyyy")
                .Item(Data.Columns("deldate").Index, Data.CurrentCell.RowIndex).Value = Format(Date.Now, "MM/dd/yyyy")
                .Item(Data.Columns("sm").Index, Data.CurrentCell.RowIndex).Value = ""
                .Item(Data.Columns("smname").Index, Data.CurrentCell.RowIndex).Value = ""
                .Item(Data.Columns("custcode").Index, Data.CurrentCell.RowIndex).Value = ""
                .Item(Data.Columns("custname").Index, Data.CurrentCell.RowIndex).Value = ""
                .Item(Data.Columns("city").Index, Data.CurrentCell.RowIndex).Value = ""
                .Item(Data.Columns("province").Index, Data.CurrentCell.RowIndex).Value = ""
                .Item(Data.Columns("netamount").Index, Data.CurrentCell.RowIndex).Value = 0
                .Item(Data.Columns("discount").Index, Data.CurrentCell.RowIndex).Value = 0
                .Item(Data.Columns("remarks").Index, Data.CurrentCell.RowIndex).Value = ""
                .Item(Data.Columns("status").Index, Data.CurrentCell.RowIndex).Value = ""
            End With
        Catch ex As Exception
            MsgBox(ex.Message.ToString & " :BlankItem")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True at the first other row holding the same invoice text; on an exception the
    ''' message is shown and the function falls through to its default False.
    ''' </summary>
    Function InvoiceInLIst() As Boolean
        Try
            For r As Integer = 0 To Data.RowCount - 1
                If Not r = Data.CurrentCell.RowIndex Then
                    ' Compares against the current cell, so the answer is right only while the
                    ' invoice cell is the one being edited, as in CellEndEdit. The blank entry line
                    ' is included in the scan, its empty invoice read as "".
                    If Data(Data.Columns("invoice").Index, r).Value.ToString = Data.CurrentCell.Value Then
                        Return True
                    End If
                End If
            Next
            Return False
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Function
    ''' <summary>
    ''' A return row with status PENDING is what Post writes through RETURNINVOICEPOSTUPDATE, so an
    ''' invoice from an already posted return cannot be added again. On a database error the result
    ''' is False.
    ''' </summary>
    Function InvoiceIsPending() As Boolean
        Try
            Call OpenConn()
            SQLCommand = New SqlClient.SqlCommand("select invoice from return_invoice where invoice = @invoice and status = 'PENDING'", conn)
            SQLCommand.Parameters.AddWithValue("@invoice", Data(Data.Columns("invoice").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim)
            DR = SQLCommand.ExecuteReader
            If DR.HasRows = True Then
                InvoiceIsPending = True
            Else
                InvoiceIsPending = False
            End If
            DR.Close()
        Catch ex As Exception
            MsgBox(ex.Message.ToString & " :InvoiceIsPending")
        Finally
            conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Fills the current row's read-only columns from returninvoiceload; the invoice cell is
    ''' rewritten with the stored spelling, and LOADDATE goes into the deldate column.
    ''' </summary>
    Private Sub LoadInvoice()
        Try
            Call OpenConn()
            SQLCommand = New SqlClient.SqlCommand("returninvoiceload", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@invoice", Data(Data.Columns("invoice").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim)
            DR = SQLCommand.ExecuteReader
            If DR.HasRows = True Then
                While DR.Read
                    With Data
                        .Item(Data.Columns("invoice").Index, Data.CurrentCell.RowIndex).Value = DR.Item("INVOICE").ToString.ToUpper.Trim
                        .Item(Data.Columns("invdate").Index, Data.CurrentCell.RowIndex).Value = DR.Item("INVDATE")
                        .Item(Data.Columns("deldate").Index, Data.CurrentCell.RowIndex).Value = DR.Item("LOADDATE")
                        .Item(Data.Columns("sm").Index, Data.CurrentCell.RowIndex).Value = DR.Item("SMCODE").ToString.ToUpper.Trim
                        .Item(Data.Columns("smname").Index, Data.CurrentCell.RowIndex).Value = DR.Item("SMNAME").ToString.ToUpper.Trim
                        .Item(Data.Columns("custcode").Index, Data.CurrentCell.RowIndex).Value = DR.Item("CUSTCODE").ToString.ToUpper.Trim
                        .Item(Data.Columns("custname").Index, Data.CurrentCell.RowIndex).Value = DR.Item("CUSTNAME").ToString.ToUpper.Trim
                        .Item(Data.Columns("city").Index, Data.CurrentCell.RowIndex).Value = DR.Item("CITY").ToString.ToUpper.Trim
                        .Item(Data.Columns("province").Index, Data.CurrentCell.RowIndex).Value = DR.Item("PROVINCE").ToString.ToUpper.Trim
                        ' Amounts are stored in the cell as text; Save converts them back with
                        ' Val, e.g. "1250.50" becomes 1250.5.
                        .Item(Data.Columns("netamount").Index, Data.CurrentCell.RowIndex).Value = DR.Item("NETSALE").ToString.ToUpper.Trim
                        .Item(Data.Columns("discount").Index, Data.CurrentCell.RowIndex).Value = DR.Item("DISCSALE").ToString.ToUpper.Trim
                    End With
                End While
            End If
            DR.Close()
        Catch ex As Exception
            MsgBox(ex.Message.ToString & " :LoadInvoice")
        Finally
            conn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The invoice must have a loading-summary row with posted '1'. Post deletes those rows for the
    ''' invoices it returns, so a posted return's invoices no longer pass this check.
    ''' </summary>
    Function InvoiceIsLoaded() As Boolean
        Try
            Call OpenConn()
            SQLCommand = New SqlClient.SqlCommand("select invoice from ls_head where invoice = @invoice and posted = '1'", conn)
            SQLCommand.Parameters.AddWithValue("@invoice", Data(Data.Columns("invoice").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim)
            DR = SQLCommand.ExecuteReader
            If DR.HasRows = True Then
                InvoiceIsLoaded = True
            Else
                InvoiceIsLoaded = False
            End If
            DR.Close()
        Catch ex As Exception
            MsgBox(ex.Message.ToString & " :InvoiceIsLoaded", vbExclamation)
        Finally
            conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Looks the reason code up in RETURN_reason and copies its text column into the reason cell;
    ''' if no row matches, the reason cell is left unchanged.
    ''' </summary>
    Sub LoadReason()
        Try
            Call OpenConn()
            SQLCommand = New SqlClient.SqlCommand("select * from RETURN_reason where idno = @idno", conn)
            SQLCommand.Parameters.AddWithValue("@idno", Data(Data.Columns("r_code").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim)
            DR = SQLCommand.ExecuteReader
            If DR.HasRows Then
                While DR.Read
                    Data(Data.Columns("reason").Index, Data.CurrentCell.RowIndex).Value = DR.Item("text").ToString.ToUpper.Trim

                End While
            End If
            DR.Close()

        Catch ex As Exception
            MsgBox(ex.Message.ToString & " :LoadReason")
        Finally
            conn.Close()
        End Try
    End Sub
    Private Sub SearchReason()

        ' ShowDialog blocks until the reason search form is closed.
        With frmCancelReturnSearch
            .ShowDialog()


        End With

    End Sub
    Private Sub Data_KeyDown(sender As Object, e As KeyEventArgs) Handles Data.KeyDown
        ' F1 opens the reason search only while the current cell is in the reason-code column.
        If Data.CurrentCell.ColumnIndex = Data.Columns("r_code").Index Then
            If e.KeyCode = Keys.F1 Then
                Call SearchReason()
            End If
        End If

    End Sub


#End Region
#End Region

#Region "COMMAND BUTTONS"
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        EntryLines.drop(Data)
        ' Rows the grid deleted go, so Save never reads a deleted row.
        DS.Tables("item").AcceptChanges()
        ' Checks run in order and stop at the first failure: reference present, driver code known,
        ' at least one row, no blank invoice, no blank reason, reference not yet posted.
        If txtNo.Text = "" Then
            MsgBox("Reference no is required", vbExclamation)
        ElseIf recordexist(txtDCode.Text.ToString.ToUpper.Trim, "driver", "drivercode") = False Then
            MsgBox("Invalid drivercode", vbExclamation)
            txtDCode.Focus()
        ElseIf Data.RowCount = 0 Then
            MsgBox("No record found", vbExclamation)
        ElseIf BlanKfound() = True Then
            MsgBox("Unable to save Black item found", vbExclamation)
            Data.Focus()
        ElseIf BlanKReason() = True Then
            MsgBox("Unable to save blank reason found", vbExclamation)
        ElseIf InvoiceIsPosted() = True Then
            MsgBox("Invoice alleady posted", vbExclamation)
        Else
            ' A new reference must not already exist and an update must find its stored rows, so a
            ' number saved from another session cannot be overwritten by a new entry.
            If txtNo.Enabled = True Then
                If recordexist(txtNo.Text.ToString.ToUpper.Trim, "return_invoice", "idno") = True Then
                    MsgBox("Reference no already used", vbExclamation)
                Else
                    Call Save()
                End If
            ElseIf txtNo.Enabled = False Then
                If recordexist(txtNo.Text.ToString.ToUpper.Trim, "return_invoice", "idno") = False Then
                    MsgBox("Reference not found for updating", vbExclamation)
                Else
                    Call SaveUpdate()

                End If
            End If
        End If
        ' Restores the entry lines removed at the start, whichever branch ran.
        EntryLines.keep(Data)
    End Sub
    Private Function BlanKfound() As Boolean
        ' The grid has no new-row line and Save drops the blank entry lines first, so r - 1 for r
        ' from 1 reads every row. With no row the loop does not run and the result is False.
        For r As Integer = 1 To Data.Rows.Count

            If Data(Data.Columns("invoice").Index, r - 1).Value.ToString = "" Then
                BlanKfound = True
                Exit For
            Else
                BlanKfound = False

            End If

        Next

    End Function

    ''' <summary>
    ''' Counts stored rows of this reference with posted '1'; a new reference gives 0 and so False.
    ''' On a database error the message is shown and the function returns its default False.
    ''' </summary>
    Function InvoiceIsPosted() As Boolean
        Try
            Dim count As Long = 0
            Call OpenConn()
            SQLCommand = New SqlClient.SqlCommand("select count(*) from return_invoice where idno = @idno and posted = '1'", conn)
            SQLCommand.Parameters.AddWithValue("@idno", txtNo.Text.ToString.ToUpper.Trim)
            ' count(*) comes back as an Integer and is widened into the Long.
            count = SQLCommand.ExecuteScalar
            If count = 0 Then
                Return False
            ElseIf count > 0 Then
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()

        End Try

    End Function
    ''' <summary>
    ''' Writes every row of the "item" table under one transaction, numbering them 1, 2, 3 in table
    ''' order; an update first removes the stored rows so the saved set is exactly the grid's rows.
    ''' </summary>
    Sub Save()
        Dim tran As SqlClient.SqlTransaction = Nothing
        Try
            ' index is a String: "0" + 1 converts to a number and back, so the first row gets "1"
            ' and the third "3".
            Dim index As String = 0
            Call OpenConn()
            tran = conn.BeginTransaction
            ' An update (txtNo disabled) replaces the stored rows in the same transaction.
            If txtNo.Enabled = False Then Call Delete(tran)

            For Each row As DataRow In DS.Tables("item").Rows
                index += 1
                SQLCommand = New SqlClient.SqlCommand("return_invoice_add", conn, tran)
                SQLCommand.CommandType = CommandType.StoredProcedure
                SQLCommand.Parameters.AddWithValue("@IDNO", txtNo.Text.ToString.ToUpper.Trim)
                ' CDate parses the header date text in the current culture; text that does not
                ' parse throws, and the whole save is rolled back.
                SQLCommand.Parameters.AddWithValue("@transdate", CDate(txtdate.Text))
                SQLCommand.Parameters.AddWithValue("@drivercode", txtDCode.Text.ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@helper", txtHelper.Text.ToString.ToUpper.Trim)
                ' Sent as a date without its time of day.
                SQLCommand.Parameters.AddWithValue("@returndate", dateRet.Value.Date)
                SQLCommand.Parameters.AddWithValue("@invoice", row("invoice").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@num", index)
                ' Both dates are sent as the cell's text, such as the "MM/dd/yyyy" that BlankItem
                ' writes.
                SQLCommand.Parameters.AddWithValue("@invdate", row("invdate").ToString)
                SQLCommand.Parameters.AddWithValue("@deldate", row("deldate").ToString)
                SQLCommand.Parameters.AddWithValue("@sm", row("sm").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@custcode", row("custcode").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@netamount", Val(row("netAMOUNT")))
                SQLCommand.Parameters.AddWithValue("@disCOUNT", Val((row("DISCOUNT"))))
                SQLCommand.Parameters.AddWithValue("@remarks", row("remarks").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@reason", row("r_code").ToString.ToUpper.Trim)
                ' Every save resets the rows to unposted with empty status and posting user;
                ' InvoiceIsPosted has already refused a posted reference before Save is reached.
                SQLCommand.Parameters.AddWithValue("@status", "")
                SQLCommand.Parameters.AddWithValue("@cuserid", UserId.ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@cusername", UserName.ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@posted", "0")
                SQLCommand.Parameters.AddWithValue("@pdate", Date.Now)
                SQLCommand.Parameters.AddWithValue("@puserid", "")
                SQLCommand.Parameters.AddWithValue("@pusername", "")
                SQLCommand.ExecuteNonQuery()

            Next
            tran.Commit()
            ' After a first save txtNo is locked, so the next save of the same form goes through
            ' the update path.
            If txtNo.Enabled = True Then
                MsgBox("Record save")
                txtNo.Enabled = False
            Else
                MsgBox("Record Updated")
            End If

        Catch ex As Exception
            ' Rolling back also undoes Delete, so a failed update keeps the previously stored
            ' rows.
            If tran IsNot Nothing Then tran.Rollback()
            MsgBox(ex.Message.ToString & " :Save")
        Finally
            conn.Close()
        End Try
    End Sub
    Sub SaveUpdate()
        ' Save deletes the stored rows first (Delete), in its own transaction.
        Call Save()
    End Sub
    ''' <summary>
    ''' Removes all stored rows of the current reference; it must run on the open connection and
    ''' inside the caller's transaction so Save can undo it.
    ''' </summary>
    Sub Delete(ByVal tran As SqlClient.SqlTransaction)
        SQLCommand = New SqlClient.SqlCommand("delete from return_invoice where idno = @idno", conn, tran)
        SQLCommand.Parameters.AddWithValue("@idno", txtNo.Text.ToString.ToUpper.Trim)
        SQLCommand.ExecuteNonQuery()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Printing needs a reference already stored in return_invoice.
        If recordexist(txtNo.Text.ToString.ToUpper.Trim, "return_invoice", "idno") = False Then
            MsgBox("No record Found", vbExclamation)
            Data.Focus()
        Else

            With frmReturnInvoicePrint
                .Print(txtNo.Text.ToString.ToUpper.Trim)
                .Visible = True
                .BringToFront()
            End With

        End If
    End Sub

    ''' <summary>
    ''' Same checks and branches as Button1, followed by opening the print form for the reference
    ''' after Save or SaveUpdate.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        EntryLines.drop(Data)
        DS.Tables("item").AcceptChanges()
        If txtNo.Text = "" Then
            MsgBox("Reference no is required", vbExclamation)
        ElseIf recordexist(txtDCode.Text.ToString.ToUpper.Trim, "driver", "drivercode") = False Then
            MsgBox("Invalid drivercode", vbExclamation)
            txtDCode.Focus()
        ElseIf Data.RowCount = 0 Then
            MsgBox("No record found", vbExclamation)
        ElseIf BlanKfound() = True Then
            MsgBox("Unable to save Black item found", vbExclamation)
            Data.Focus()
        ElseIf BlanKReason() = True Then
            MsgBox("Unable to save blank reason found", vbExclamation)
        ElseIf InvoiceIsPosted() = True Then
            MsgBox("Invoice alleady posted", vbExclamation)
        Else
            If txtNo.Enabled = True Then
                If recordexist(txtNo.Text.ToString.ToUpper.Trim, "return_invoice", "idno") = True Then
                    MsgBox("Reference no already used", vbExclamation)
                Else
                    Call Save()
                    With frmReturnInvoicePrint
                        .Print(txtNo.Text.ToString.ToUpper.Trim)
                        .Visible = True
                        .BringToFront()
                    End With
                End If
            ElseIf txtNo.Enabled = False Then
                If recordexist(txtNo.Text.ToString.ToUpper.Trim, "return_invoice", "idno") = False Then
                    MsgBox("Reference not found for updating", vbExclamation)
                Else
                    Call SaveUpdate()
                    With frmReturnInvoicePrint
                        .Print(txtNo.Text.ToString.ToUpper.Trim)
                        .Visible = True
                        .BringToFront()
                    End With
                End If
            End If
        End If
        EntryLines.keep(Data)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close()

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        With frmReturnInvoiceList
            .Visible = True
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Posting requires a stored, unposted reference none of whose lines appears in collection or
    ''' remittance; these checks and Post read the "item" table, which holds the rows of the last
    ''' fill.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        EntryLines.drop(Data)
        If txtNo.Text = "" Then
            MsgBox("Reference no is required", vbExclamation)
        ElseIf recordexist(txtNo.Text.ToString.ToUpper.Trim, "return_invoice", "idno") = False Then
            MsgBox("Record not found", vbExclamation)
        ElseIf InvoiceIsPosted() = True Then
            MsgBox("Reference no is already posted")
        ElseIf InvoiceHasCS() = True Then
            MsgBox("Unable to post some invoice has entry in collection", vbExclamation)
        ElseIf InvoiceHasRR() = True Then
            MsgBox("Unable to post some invoice has entry in remittance", vbExclamation)
        Else
            If MsgBox("Sure post invoice?", vbOKCancel) = vbOK Then
                ' Reloading first makes posting use the stored lines rather than unsaved grid
                ' edits.
                Loaditem()
                EntryLines.drop(Data)
                With frmPostPrint
                    .txtMode.Text = "RETURNINVOICE"
                    ' ShowDialog blocks until the post form closes; the Post or PostPrint methods
                    ' here do the database work.
                    .ShowDialog()
                End With
            End If
        End If
        EntryLines.keep(Data)
    End Sub
    ''' <summary>
    ''' In one transaction, each stored invoice has its loading-summary row and ACC_MASTER_INVOICE
    ''' row deleted and SI_HEAD loaded reset to '0'; the reference is then marked PENDING and posted
    ''' with the user and time. Any failure rolls all of it back; on success the form is cleared for
    ''' a new entry.
    ''' </summary>
    Sub Post()
        Dim trans As SqlClient.SqlTransaction = Nothing

        Try
            Call OpenConn()
            trans = conn.BeginTransaction

            For Each row As DataRow In DS.Tables("item").Rows

                SQLCommand = New SqlClient.SqlCommand("delete from ls_head where invoice = @invoice", conn, trans)
                ' CStr throws on a null invoice, which rolls back the whole posting.
                SQLCommand.Parameters.AddWithValue("@invoice", CStr(row("invoice")).ToUpper.Trim)
                SQLCommand.ExecuteNonQuery()

                SQLCommand = New SqlClient.SqlCommand("update si_head set loaded = '0' where invoice = @invoice", conn, trans)
                SQLCommand.Parameters.AddWithValue("@invoice", CStr(row("invoice")).ToUpper.Trim)
                SQLCommand.ExecuteNonQuery()

                SQLCommand = New SqlClient.SqlCommand("delete from ACC_MASTER_INVOICE where invoice = @invoice", conn, trans)
                SQLCommand.Parameters.AddWithValue("@invoice", CStr(row("invoice")).ToUpper.Trim)
                SQLCommand.ExecuteNonQuery()

            Next
            SQLCommand = New SqlClient.SqlCommand("RETURNINVOICEPOSTUPDATE", conn, trans)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@idno", txtNo.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@status", "PENDING")
            SQLCommand.Parameters.AddWithValue("@POSTED", "1")
            SQLCommand.Parameters.AddWithValue("@PDATE", Date.Now)
            SQLCommand.Parameters.AddWithValue("@PUSERID", UserId.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@PUSERNAME", UserName.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()
            trans.Commit()
            MsgBox("Return invoice posted", vbInformation)
            Blank()
            Loaditem()
            txtNo.Enabled = True
            txtNo.Focus()
        Catch ex As Exception
            If trans IsNot Nothing Then trans.Rollback()
            MsgBox(ex.Message.ToString & " : Post Loading Summary", vbExclamation)
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Releases the invoices like Post, without the ACC_MASTER_INVOICE step and without a
    ''' transaction, so each statement takes effect on its own; it then opens the print form for the
    ''' reference before clearing the form.
    ''' </summary>
    Sub PostPrint()
        Try
            Call OpenConn()
            For Each row As DataRow In DS.Tables("item").Rows
                SQLCommand = New SqlClient.SqlCommand("delete from ls_head where invoice = @invoice", conn)
                SQLCommand.Parameters.AddWithValue("@invoice", CStr(row("invoice")))
                SQLCommand.ExecuteNonQuery()
                SQLCommand = New SqlClient.SqlCommand("update si_head set loaded = '0' where invoice = @invoice", conn)
                SQLCommand.Parameters.AddWithValue("@invoice", CStr(row("invoice")).ToUpper.Trim)
                SQLCommand.ExecuteNonQuery()

            Next

            SQLCommand = New SqlClient.SqlCommand("RETURNINVOICEPOSTUPDATE", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@idno", txtNo.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@status", "PENDING")
            SQLCommand.Parameters.AddWithValue("@POSTED", "1")
            SQLCommand.Parameters.AddWithValue("@PDATE", Date.Now)
            SQLCommand.Parameters.AddWithValue("@PUSERID", UserId.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@PUSERNAME", UserName.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()
            MsgBox("Invoice Posted")
            With frmReturnInvoicePrint
                .Print(txtNo.Text.ToString.ToUpper.Trim)
                .Visible = True
                .BringToFront()
            End With
            Call Blank()
            Call Loaditem()
            txtNo.Enabled = True
            txtNo.Focus()
        Catch ex As Exception
            MsgBox(ex.Message.ToString & " :Post")
        Finally
            conn.Close()

        End Try
    End Sub
    ''' <summary>
    ''' True at the first stored invoice that has a CS row; False when none match or the table has
    ''' no rows. A database error shows a message and gives False.
    ''' </summary>
    Private Function InvoiceHasCS() As Boolean
        Try
            Call OpenConn()
            For Each row As DataRow In DS.Tables("item").Rows
                SQLCommand = New SqlClient.SqlCommand("select invoice from cs where invoice  = @invoice", conn)
                SQLCommand.Parameters.AddWithValue("@invoice", CStr(row("invoice")))
                DR = SQLCommand.ExecuteReader
                If DR.HasRows Then
                    Return True
                End If
                DR.Close()
            Next
            InvoiceHasCS = False
            DR.Close()
        Catch ex As Exception
            MsgBox(ex.Message.ToString & " :InvoicehasCS")
        Finally

            conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Same scan as InvoiceHasCS, against the RR table.
    ''' </summary>
    Private Function InvoiceHasRR() As Boolean
        Try
            Call OpenConn()
            For Each row As DataRow In DS.Tables("item").Rows

                SQLCommand = New SqlClient.SqlCommand("select invoice from rr where invoice  = @invoice", conn)
                SQLCommand.Parameters.AddWithValue("@invoice", CStr(row("invoice")))
                DR = SQLCommand.ExecuteReader
                If DR.HasRows Then
                    Return True
                End If
                DR.Close()
            Next

            InvoiceHasRR = False
            DR.Close()

        Catch ex As Exception
            MsgBox(ex.Message.ToString & " :InvoicehasCS")
        Finally
            conn.Close()
        End Try
    End Function
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Clears the header, unlocks txtNo and reloads the grid with an empty reference, which
        ' starts a new entry.
        Blank()
        txtNo.Enabled = True
        txtNo.Focus()
        Loaditem()
    End Sub

    ''' <summary>
    ''' Clears only the header; callers follow it with Loaditem to reset the grid.
    ''' </summary>
    Sub Blank()
        txtNo.Text = ""
        Me.txtdate.Text = FormatDateTime(Date.Now, DateFormat.ShortDate)
        txtDCode.Text = ""
        txtDName.Text = ""
        txtHelper.Text = ""
        Me.dateRet.Value = (Date.Now)
    End Sub

    ''' <summary>
    ''' Checks the reason text column, which LoadReason fills, not the code column; it scans the
    ''' same rows as BlanKfound and gives False for an empty grid.
    ''' </summary>
    Private Function BlanKReason() As Boolean
        For r As Integer = 1 To Data.Rows.Count

            If Data(Data.Columns("reason").Index, r - 1).Value.ToString = "" Then
                BlanKReason = True
                Exit For
            Else
                BlanKReason = False
            End If

        Next

    End Function

    ''' <summary>
    ''' Returns the prefix column of the first referenceno row with this fixed idno; no row, a null
    ''' value or any database error leaves the result "".
    ''' </summary>
    Private Function getInvoicePrefix() As String
        getInvoicePrefix = ""
        Try
            Call OpenConn()
            SQLCommand = New SqlClient.SqlCommand("select top 1 * from referenceno where idno = '1001'", conn)
            DR = SQLCommand.ExecuteReader
            If DR.HasRows Then
                While DR.Read
                    getInvoicePrefix = DR.Item("prefix")
                End While
            End If

        Catch ex As Exception
            ex.Message.ToString()
        Finally
            conn.Close()
        End Try
    End Function
#End Region

End Class
