''' <summary>
''' Delivery receiving: what a supplier delivered, scanned (BarodeProcessor) or typed line by line.
''' The number box is the mode, as on the return screen: enabled for a new receiving, disabled
''' once it is saved or loaded, when a save replaces its lines. Posting is done on frmReceivingPost.
''' </summary>
Public Class frmReceiving
    Implements BarcodeHandlerCallback

    ''' <summary>
    ''' The one data access object for lookups, loads and saves on this form.
    ''' </summary>
    Dim dao As New BaseDao
    ''' <summary>
    ''' The grid's bound table, rebuilt by each LoadItem. TotalCost, lines() and save all read it.
    ''' </summary>
    Dim table As DataTable
    ''' <summary>
    ''' Created once and kept even when Load runs again.
    ''' </summary>
    Private barcodeHandler As BarcodeHandler
    ''' <summary>
    ''' Replaced on every Load and handed the line grid.
    ''' </summary>
    Private barcodeProcessor As BarodeProcessor

    Private Sub frmReceiving_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ' Mono runs Load again when MdiParent is set in it, so the lists are filled afresh.
        cboLocation.Items.Clear()
        For Each row As DataRow In dao.querySP("WAREHOUSE_LOCATIONS").Rows
            cboLocation.Items.Add(row("CODE").ToString)
        Next
        cboType.Items.Clear()
        For Each row As DataRow In dao.querySP("WAREHOUSE_STOCKTYPES").Rows
            cboType.Items.Add(row("TEXT").ToString)
        Next
        ' The guard keeps a single handler even if Load runs twice. The handler gets this form as
        ' its callback, along with the barcode input box and the scan button.
        If barcodeHandler Is Nothing Then barcodeHandler = New BarcodeHandler(Me, txtBarcodeInput, btnScan)
        barcodeProcessor = New BarodeProcessor
        ' Scanned codes work on the same grid that typed lines go into.
        barcodeProcessor.gridView = data
        blank()
    End Sub

    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    Sub blank()
        txtNo.Text = ""
        ' An empty, enabled number box marks a new receiving, so Button2 checks that the number is
        ' not already used.
        txtNo.Enabled = True
        For Each box As TextBox In {txtSupplierCode, txtSupplierName, txtAddress, txtTerm, txtSONo, txtPONo, txtExtDoc}
            box.Text = ""
        Next
        For Each picker As DateTimePicker In {date1, dtSODate, dtPODate}
            picker.Value = Date.Now
        Next
        ' The first stock type is chosen when the list has items. An empty list gets -1, because
        ' setting index 0 on an empty combo throws.
        cboType.SelectedIndex = If(cboType.Items.Count > 0, 0, -1)
        ' The location is left unselected, so a save is refused until one is chosen.
        cboLocation.SelectedIndex = -1
        ' Rebuilds the grid and total for the now empty number, with its blank rows.
        LoadItem()
    End Sub

    ''' <summary>
    ''' Header of a saved receiving; its number is then locked so a save replaces its lines.
    ''' </summary>
    Public Sub LoadUpdate()
        Dim head As DataTable = dao.querySP("RECEIVING_SELECT_HEAD", New Dictionary(Of String, Object) From {{"@INVOICE", no()}})
        ' An unknown number fills nothing and leaves the box enabled. A later save then treats it
        ' as a new receiving.
        If head.Rows.Count > 0 Then
            Dim r As DataRow = head.Rows(0)
            date1.Value = r("INVDATE")
            txtSupplierCode.Text = r("SPCODE").ToString
            txtSupplierName.Text = r("SPNAME").ToString
            txtAddress.Text = r("ADDRESS").ToString
            txtTerm.Text = r("TERM").ToString
            txtSONo.Text = r("SONO").ToString
            ' A null SO or PO date leaves its picker at the value it already had.
            If Not IsDBNull(r("SODATE")) Then dtSODate.Value = r("SODATE")
            txtPONo.Text = r("PONO").ToString
            If Not IsDBNull(r("PODATE")) Then dtPODate.Value = r("PODATE")
            txtExtDoc.Text = r("EXTDOCNO").ToString
            cboType.Text = r("RECEIVING_TYPE").ToString
            cboLocation.Text = r("LOCATION").ToString
            ' Locking the box puts the form in update mode. Save then skips the "already exist"
            ' check and replaces the lines.
            txtNo.Enabled = False
        End If
    End Sub

    Public Sub LoadItem()
        Try
            ' A new table replaces the old one. Earlier unsaved grid edits are dropped.
            table = dao.querySP("RECEIVING_SELECT_ITEM", New Dictionary(Of String, Object) From {{"@INVOICE", no()}})
            ' Lines are typed into blank rows (the grid adds none itself); blank rows are not saved.
            table.Columns("CASE").DefaultValue = 0
            ' New rows show 0 cases and 0 pieces.
            table.Columns("PCS").DefaultValue = 0
            ' Thirty blank rows are added after any saved lines. Rows left without a product code
            ' are filtered out by lines().
            For i As Integer = 1 To 30
                table.Rows.Add(table.NewRow())
            Next
            data.DataSource = table
            ' Name and costs come from the product lookup, and the line cost is computed. Making
            ' them read only means they change only through a PCODE edit.
            For Each col As String In {"PNAME", "COST_FL", "COST_LS", "TOT_COST"}
                data.Columns(col).ReadOnly = True
            Next
            TotalCost()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Sub TotalCost()
        ' Deleted rows are skipped because reading their values throws. Blank rows add 0 through
        ' Val. For example, lines of 150 and 49.5 show "199.50".
        txtTotal.Text = Format(table.Rows.Cast(Of DataRow).Where(Function(row) row.RowState <> DataRowState.Deleted).Sum(Function(row) Val(row("TOT_COST").ToString)), "#,##0.00")
    End Sub

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter And no() <> "" Then
            ' Only unposted receivings can be loaded for editing. Posted ones are viewed on
            ' frmReceivingPosted.
            If recordIsPosted(no(), "RECEIVING", "INVOICE", "POSTED", "1") Then
                MsgBox("Receiving # " & no() & " is already posted", MsgBoxStyle.Exclamation)
            Else
                ' The header loads first, which locks the number, and then the lines.
                LoadUpdate()
                LoadItem()
                txtSupplierCode.Focus()
            End If
        End If
    End Sub

    Private Sub txtSupplierCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSupplierCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The code is upper-cased and trimmed before lookup. On a match the stored code
            ' replaces what was typed.
            Dim supplier As DataTable = New SupplierDao().getSupplier(txtSupplierCode.Text.ToUpper.Trim)
            If supplier.Rows.Count = 0 Then
                MsgBox("Supplier code not found", MsgBoxStyle.Exclamation)
            Else
                txtSupplierCode.Text = supplier.Rows(0)("SPCODE").ToString
                txtSupplierName.Text = supplier.Rows(0)("SPNAME").ToString
                txtTerm.Text = supplier.Rows(0)("TERMS").ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' A product code fills its name and costs; a code or quantity recomputes the line's cost
    ''' (cases at the case cost, pieces at the piece cost).
    ''' </summary>
    Private Sub data_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles data.CellEndEdit
        Dim r As Integer = e.RowIndex
        Select Case data.Columns(e.ColumnIndex).Name
            Case "PCODE"
                ' Convert.ToString turns a null or DBNull cell into "", so an emptied cell counts
                ' as a cleared code.
                Dim code As String = Convert.ToString(data("PCODE", r).Value).ToUpper.Trim
                Dim product As DataTable = dao.querySP("WAREHOUSE_PRODUCT", New Dictionary(Of String, Object) From {{"@PCODE", code}})
                ' Only a non-empty unknown code gives a message. Clearing a code is silent.
                If product.Rows.Count = 0 And code <> "" Then MsgBox("Product code not found", MsgBoxStyle.Exclamation)
                ' An unknown code is wiped, so the row drops out of lines(). A known code is
                ' stored upper-cased.
                data("PCODE", r).Value = If(product.Rows.Count > 0, code, "")
                For Each col As String In {"PNAME", "COST_FL", "COST_LS"}
                    ' DBNull clears the name and costs left from the row's previous product.
                    data(col, r).Value = If(product.Rows.Count > 0, product.Rows(0)(col), DBNull.Value)
                Next
            ' Quantity edits fall through to the recompute below. Edits to any other column return
            ' without recomputing.
            Case "CASE", "PCS"
            Case Else
                Return
        End Select
        ' Blank cells count as 0. For example, 2 cases at 480 plus 5 pieces at 20 give 1060.
        data("TOT_COST", r).Value = Val(Convert.ToString(data("CASE", r).Value)) * Val(Convert.ToString(data("COST_FL", r).Value)) +
            Val(Convert.ToString(data("PCS", r).Value)) * Val(Convert.ToString(data("COST_LS", r).Value))
        TotalCost()
    End Sub

    Private Function lines() As List(Of DataRow)
        ' Saveable lines are those not deleted that have a product code. The list is rebuilt on
        ' every call, so it always reflects the current grid.
        Return table.Rows.Cast(Of DataRow).Where(Function(row) row.RowState <> DataRowState.Deleted AndAlso row("PCODE").ToString.Trim <> "").ToList
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Commits the cell being typed, so its value is in the table before the checks read it.
        data.EndEdit()
        If no() = "" Then
            MsgBox("Receiving no is required", MsgBoxStyle.Exclamation)
            txtNo.Focus()
        ElseIf recordexist(txtSupplierCode.Text.ToUpper.Trim, "SUPPLIER", "SPCODE") = False Then
            MsgBox("Supplier code not found", MsgBoxStyle.Exclamation)
            txtSupplierCode.Focus()
        ElseIf cboLocation.Text = "" Then
            MsgBox("Location is required", MsgBoxStyle.Exclamation)
        ElseIf lines.Count = 0 Then
            MsgBox("Unable to save, no item found", MsgBoxStyle.Exclamation)
        ElseIf lines.Any(Function(row) Val(row("CASE").ToString) = 0 And Val(row("PCS").ToString) = 0) Then
            MsgBox("Unable to save, item without quantity found", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "RECEIVING", "INVOICE", "POSTED", "1") Then
            MsgBox("Unable to save, receiving already posted", MsgBoxStyle.Exclamation)
        ElseIf txtNo.Enabled And recordexist(no(), "RECEIVING", "INVOICE") Then
            MsgBox("Unable to save, receiving no already exist", MsgBoxStyle.Exclamation)
        Else
            save()
        End If
    End Sub

    ''' <summary>
    ''' Replaces the unposted lines with the grid's rows, numbered from 1, then writes the header on
    ''' every line.
    ''' </summary>
    Sub save()
        Try
            ' The stored lines for this number are removed first, so re-saving replaces them
            ' instead of appending, and the numbering restarts at 1.
            dao.executeSP("RECEIVING_DELETE", New Dictionary(Of String, Object) From {{"@INVOICE", no()}})
            Dim i As Integer = 0
            For Each row As DataRow In lines()
                i += 1
                ' Each line carries the invoice date, PO date, type and user. Dates are sent as
                ' yyyy-MM-dd strings.
                dao.executeSP("RECEIVING_ITEM_ADD", New Dictionary(Of String, Object) From {
                    {"@INVOICE", no()}, {"@NUM", i}, {"@INVDATE", Format(date1.Value, "yyyy-MM-dd")}, {"@PODATE", Format(dtPODate.Value, "yyyy-MM-dd")},
                    {"@RECEIVING_TYPE", cboType.Text}, {"@PCODE", row("PCODE").ToString.ToUpper.Trim}, {"@CASE", Val(row("CASE").ToString)},
                    {"@PCS", Val(row("PCS").ToString)}, {"@USERID", UserId}, {"@USERNAME", UserName}})
            Next
            ' Runs after the lines are added. Location, supplier and SO details are sent only in
            ' this call.
            Call New ReceivingDao().updateReceivingScanHeader(no(), txtSupplierCode.Text.ToUpper.Trim, txtSupplierName.Text.Trim, txtAddress.Text.Trim,
                txtTerm.Text.Trim, txtSONo.Text.ToUpper.Trim, dtSODate.Value, txtPONo.Text.ToUpper.Trim, txtExtDoc.Text.Trim, cboType.Text, cboLocation.Text)
            ' Locked so that the next save updates this receiving instead of failing as a
            ' duplicate.
            txtNo.Enabled = False
            ' Reloads the lines as stored, followed by fresh blank rows.
            LoadItem()
            MsgBox("Receiving saved", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        With frmReceivingPost
            .Visible = True
            .BringToFront()
            ' Only the number is handed over. frmReceivingPost reads what is stored, so unsaved
            ' grid edits do not carry over.
            .txtNO.Text = no()
            .LoadReceiving()
        End With
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        With frmReceivingView
            .Visible = True
            .BringToFront()
            ' The list of unposted receivings is re-queried each time it is opened.
            .refreshList()
        End With
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        blank()
        txtNo.Focus()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Public Sub barcodeHandlerCallBackFound(barcode As String) Implements BarcodeHandlerCallback.barcodeHandlerCallBackFound
        ' Every scanned code is handed to the processor that was given the grid in Load.
        barcodeProcessor.processBarcode(barcode)
    End Sub

    ''' <summary>
    ''' Scanning may start only once a receiving number is typed.
    ''' </summary>
    Public Function barcodeHandlerCallBackCanStartScanning() As Boolean Implements BarcodeHandlerCallback.barcodeHandlerCallBackCanStartScanning
        If no() = "" Then
            ' Returning False keeps the handler from starting a scan.
            MsgBox("Receiving no is required", MsgBoxStyle.Exclamation)
            txtNo.Focus()
            Return False
        End If
        Return True
    End Function
End Class
