''' <summary>
''' Debit memo entry: goods sent back to a supplier out of the good or bad stock. Type a new
''' reference (or a saved one and Enter to change it), the supplier, stock and dates and the lines,
''' then Save; Post opens frmDMPost.
''' </summary>
Public Class frmDebitMemo
    Dim dao As New BaseDao
    ''' <summary>
    ''' The line table bound to the grid. Save reads it, so it must be replaced only through
    ''' loadItems.
    ''' </summary>
    Dim items As DataTable

    Private Sub frmDebitMemo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ' Mono runs Load again when MdiParent is set in it, so the list is filled afresh.
        cboStockType.Items.Clear()
        ' Ordered by IDNO, so newDM selects the stock type with the lowest IDNO by default.
        For Each row As DataRow In dao.queryRawSql("SELECT TEXT FROM STOCKTYPE ORDER BY IDNO").Rows
            cboStockType.Items.Add(row("TEXT").ToString)
        Next
        newDM()
    End Sub

    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    Sub newDM()
        ' Clears every header box, selects the first stock type, sets both dates to today and
        ' unlocks the reference. The lines are then reloaded for the cleared reference.
        For Each box As TextBox In {txtNo, txtDMNo, txtExtDoc, txtSpCode, txtSpName, txtPreparedBy, txtDMType}
            box.Text = ""
        Next
        If cboStockType.Items.Count > 0 Then cboStockType.SelectedIndex = 0
        dtDMDate.Value = Date.Now
        dtPickUp.Value = Date.Now
        txtNo.Enabled = True
        loadItems()
    End Sub

    Sub loadItems()
        ' Replaces the line table, binds it to the grid through StockItems and recomputes the
        ' total.
        items = dao.querySP("DM_ITEMS", New Dictionary(Of String, Object) From {{"@INVOICE", no()}})
        StockItems.bindLines(data, items)
        txtTotal.Text = StockItems.total(data)
    End Sub

    ''' <summary>Loads the saved debit memo in txtNo for changing; a posted one is refused.</summary>
    Sub loadDM()
        If recordIsPosted(no(), "DM", "INVOICE", "POSTED", "1") Then
            MsgBox("Debit memo # " & no() & " is already posted", MsgBoxStyle.Exclamation)
            Return
        End If
        Dim head As DataTable = dao.querySP("DM_HEAD", New Dictionary(Of String, Object) From {{"@INVOICE", no()}})
        ' A reference with no head row leaves the form unchanged.
        If head.Rows.Count = 0 Then Return
        With head.Rows(0)
            ' Concatenating with "" turns a database null into an empty string.
            txtDMNo.Text = .Item("DMNO") & ""
            txtExtDoc.Text = .Item("EXTDOCNO") & ""
            txtSpCode.Text = .Item("SPCODE") & ""
            txtSpName.Text = .Item("SPNAME") & ""
            txtPreparedBy.Text = .Item("PREPAREDBY") & ""
            cboStockType.Text = .Item("STOCK_TYPE") & ""
            txtDMType.Text = .Item("DMTYPE") & ""
            dtDMDate.Value = .Item("DMDATE")
            dtPickUp.Value = .Item("DISPOSEDATE")
        End With
        loadItems()
        ' Locking the reference marks a stored memo, so Save updates this header instead of
        ' inserting a new one.
        txtNo.Enabled = False
    End Sub

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter And no() <> "" Then
            ' Enter on a stored reference loads it; on a new reference it moves focus to the DM
            ' number.
            If recordexist(no(), "DM", "INVOICE") Then loadDM() Else txtDMNo.Focus()
        End If
    End Sub

    Private Sub txtSpCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSpCode.KeyDown
        If e.KeyCode = Keys.Enter Then loadSupplier()
    End Sub

    ''' <summary>
    ''' On a match, the typed code is replaced with the code as stored, along with the name. The
    ''' name is cleared first, so a miss leaves it blank.
    ''' </summary>
    Sub loadSupplier()
        Dim supplier As DataTable = New SupplierDao().getSupplier(txtSpCode.Text.ToUpper.Trim)
        txtSpName.Text = ""
        If supplier.Rows.Count = 0 Then
            MsgBox("Supplier code not found", MsgBoxStyle.Exclamation)
        Else
            txtSpCode.Text = supplier.Rows(0)("SPCODE").ToString
            txtSpName.Text = supplier.Rows(0)("SPNAME").ToString
        End If
    End Sub

    Private Sub data_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles data.CellEndEdit
        ' After each cell edit, the line is recomputed for the column that changed, and then the
        ' total is recomputed.
        StockItems.updateLine(data, e.RowIndex, data.Columns(e.ColumnIndex).Name)
        txtTotal.Text = StockItems.total(data)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Commits the cell being edited and the current row, so the line table includes them
        ' before it is checked and saved.
        data.EndEdit()
        BindingContext(items).EndCurrentEdit()
        ' EntryLines.drop runs before the checks and EntryLines.keep after them, on every path,
        ' refused saves included.
        EntryLines.drop(data)
        ' The line refusal is worked out up front but shown only once all the header checks pass.
        Dim refused As String = StockItems.refusal(items)
        If no() = "" Then
            MsgBox("Reference no is required", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "DM", "INVOICE", "POSTED", "1") Then
            MsgBox("Unable to save, debit memo already posted", MsgBoxStyle.Exclamation)
        ElseIf txtNo.Enabled And recordexist(no(), "DM", "INVOICE") Then
            MsgBox("Unable to save, reference no already exist", MsgBoxStyle.Exclamation)
        ElseIf recordexist(txtSpCode.Text.ToUpper.Trim, "SUPPLIER", "SPCODE") = False Then
            MsgBox("Supplier code not found", MsgBoxStyle.Exclamation)
        ElseIf refused <> "" Then
            MsgBox(refused, MsgBoxStyle.Exclamation)
        Else
            Try
                If txtNo.Enabled Then
                    ' A new memo is inserted through DM_ADD, with both dates sent as yyyy-MM-dd
                    ' text and the user's id and name. A stored memo has its header updated
                    ' through DebitMemoDao.
                    dao.executeSP("DM_ADD", New Dictionary(Of String, Object) From {{"@INVOICE", no()},
                        {"@DMNO", txtDMNo.Text.ToUpper.Trim}, {"@SPCODE", txtSpCode.Text.ToUpper.Trim}, {"@SPNAME", txtSpName.Text},
                        {"@PREPAREDBY", txtPreparedBy.Text.ToUpper.Trim}, {"@STOCK_TYPE", cboStockType.Text},
                        {"@DMDATE", dtDMDate.Value.ToString("yyyy-MM-dd")}, {"@DMTYPE", txtDMType.Text.ToUpper.Trim},
                        {"@DISPOSEDATE", dtPickUp.Value.ToString("yyyy-MM-dd")}, {"@EXTDOCNO", txtExtDoc.Text.ToUpper.Trim},
                        {"@USERID", UserId}, {"@USERNAME", UserName}})
                Else
                    Call New DebitMemoDao().updateHeader(no(), txtDMNo.Text.ToUpper.Trim, txtSpCode.Text.ToUpper.Trim, txtSpName.Text,
                        txtPreparedBy.Text.ToUpper.Trim, cboStockType.Text, dtDMDate.Value, txtDMType.Text.ToUpper.Trim,
                        dtPickUp.Value, txtExtDoc.Text.ToUpper.Trim)
                End If
                ' In both cases the lines are written after the header, through the DM_ITEM_CLEAR
                ' and DM_ITEM_ADD procedures.
                StockItems.saveLines(no(), items, "DM_ITEM_CLEAR", "DM_ITEM_ADD")
                MsgBox("Record Save")
                ' Locks the reference, so the next Save updates this memo.
                txtNo.Enabled = False
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
        EntryLines.keep(data)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Starts a blank memo and puts the cursor in the reference box.
        newDM()
        txtNo.Focus()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Only a saved memo can be posted. frmDMPost is then shown with this reference and loaded.
        If recordexist(no(), "DM", "INVOICE") = False Then
            MsgBox("Debit memo does not exist, please save the record first", MsgBoxStyle.Exclamation)
        Else
            With frmDMPost
                .Visible = True
                .BringToFront()
                .txtNo.Text = no()
                .loadDM()
            End With
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Opens the debit memo list with the cursor in its find box.
        With frmDebitMemoView
            .Visible = True
            .BringToFront()
            .txtFind.Focus()
        End With
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub
End Class
