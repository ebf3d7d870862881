''' <summary>
''' Physical count of one location, entered and posted only inside the inventory schedule. Posting
''' sets the location's good and bad stock of each counted product to the count.
''' </summary>
Public Class frmInventory
    ''' <summary>
    ''' One BaseDao serves every query and every write on this form.
    ''' </summary>
    Dim dao As New BaseDao
    ''' <summary>
    ''' Holds the count lines bound to the grid. LoadItem replaces it, and lines() and the save read
    ''' it.
    ''' </summary>
    Dim table As DataTable

    ''' <summary>
    ''' True while the latest inventory schedule is open; read before the form is shown.
    ''' </summary>
    Public ReadOnly Property Schedule As Boolean
        Get
            ' The query runs afresh on each read, so refusal() sees the schedule as it stands at
            ' the moment of save or post.
            Dim dt As DataTable = dao.querySP("INVENTORY_SCHEDULE_SELECT")
            ' Only the first row counts. No rows, or an OPEN_NOW other than 1, gives False.
            Return dt.Rows.Count > 0 AndAlso Val(dt.Rows(0)("OPEN_NOW").ToString) = 1
        End Get
    End Property

    Private Sub frmInventory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ' Mono runs Load again when MdiParent is set in it, so the list is filled afresh.
        cboLocation.Items.Clear()
        For Each row As DataRow In dao.querySP("WAREHOUSE_LOCATIONS").Rows
            cboLocation.Items.Add(row("CODE").ToString)
        Next
        ' Because blank() ends with LoadItem, the grid starts with the lines of the emptied number
        ' plus 30 blank rows.
        blank()
    End Sub

    ''' <summary>
    ''' This is the count number as typed, upper-cased and trimmed. Every query and write keys on
    ''' it, so " ic1 " and "IC1" are the same count.
    ''' </summary>
    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    ''' <summary>
    ''' Resets the form for a new count: it unlocks the number, sets today's date, clears the
    ''' location and reloads the grid.
    ''' </summary>
    Sub blank()
        txtNo.Text = ""
        txtNo.Enabled = True
        date1.Value = Date.Now
        cboLocation.SelectedIndex = -1
        LoadItem()
    End Sub

    Sub LoadItem()
        Try
            ' Replacing table drops any unsaved grid edits, so callers reload only after a save, a
            ' reset or a change of number.
            table = dao.querySP("INVENTORY_COUNT_SELECT", New Dictionary(Of String, Object) From {{"@REFERENCE", no()}})
            ' Lines are typed into blank rows (the grid adds none itself); blank rows are not saved.
            For i As Integer = 1 To 30
                table.Rows.Add(table.NewRow())
            Next
            data.DataSource = table
            ' These columns are hidden because the save takes reference, date and location from
            ' the header controls, not from the rows.
            For Each col As String In {"REFERENCE", "COUNT_DATE", "LOCATION", "POSTED"}
                data.Columns(col).Visible = False
            Next
            ' PNAME is filled only by the product lookup in data_CellEndEdit.
            data.Columns("PNAME").ReadOnly = True
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter And no() <> "" Then
            ' A posted count is refused before anything loads, so it can't be edited here.
            If recordIsPosted(no(), "INVENTORY_COUNT", "REFERENCE", "POSTED", "1") Then
                MsgBox("Inventory count # " & no() & " is already posted", MsgBoxStyle.Exclamation)
            Else
                LoadItem()
                ' The header comes from the first saved line. An unknown number loads no lines, so
                ' the number stays editable and is treated as a new count.
                If lines.Count > 0 Then
                    date1.Value = lines(0)("COUNT_DATE")
                    cboLocation.Text = lines(0)("LOCATION").ToString
                    ' Locking the number marks an existing count: Button2 then skips the
                    ' duplicate-number check and overwrites the count.
                    txtNo.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub data_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles data.CellEndEdit
        If data.Columns(e.ColumnIndex).Name = "PCODE" Then
            ' The code is upper-cased and trimmed before the lookup, so "ab1 " finds AB1.
            Dim code As String = Convert.ToString(data("PCODE", e.RowIndex).Value).ToUpper.Trim
            Dim product As DataTable = dao.querySP("WAREHOUSE_PRODUCT", New Dictionary(Of String, Object) From {{"@PCODE", code}})
            If product.Rows.Count = 0 And code <> "" Then MsgBox("Product code not found", MsgBoxStyle.Exclamation)
            ' An unknown code blanks both code and name, so lines() treats the row as blank and it
            ' is not saved.
            data("PCODE", e.RowIndex).Value = If(product.Rows.Count > 0, code, "")
            data("PNAME", e.RowIndex).Value = If(product.Rows.Count > 0, product.Rows(0)("PNAME").ToString, "")
        End If
    End Sub

    ''' <summary>
    ''' Keeps the rows that are not deleted and have a nonblank PCODE. For example, 30 blank rows
    ''' plus 2 filled ones give 2.
    ''' </summary>
    Private Function lines() As List(Of DataRow)
        Return table.Rows.Cast(Of DataRow).Where(Function(row) row.RowState <> DataRowState.Deleted AndAlso row("PCODE").ToString.Trim <> "").ToList
    End Function

    ''' <summary>
    ''' The refusal shared by save and post, or "" when the count may be written.
    ''' </summary>
    Private Function refusal() As String
        ' The rules are checked in this order, and the first one that fails supplies the message.
        If no() = "" Then Return "Count no is required"
        If Schedule = False Then Return "No Inventory schedule is set for this time"
        If recordIsPosted(no(), "INVENTORY_COUNT", "REFERENCE", "POSTED", "1") Then Return "Inventory count # " & no() & " is already posted"
        Return ""
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' EndEdit commits the cell being typed, and with it the CellEndEdit lookup, so lines()
        ' sees its value.
        data.EndEdit()
        Dim refused As String = refusal()
        If refused <> "" Then
            MsgBox(refused, MsgBoxStyle.Exclamation)
        ElseIf cboLocation.Text = "" Then
            MsgBox("Location is required", MsgBoxStyle.Exclamation)
        ElseIf lines.Count = 0 Then
            MsgBox("Unable to save, no item found", MsgBoxStyle.Exclamation)
        ElseIf txtNo.Enabled And recordexist(no(), "INVENTORY_COUNT", "REFERENCE") Then
            MsgBox("Unable to save, count no already exist", MsgBoxStyle.Exclamation)
        Else
            Try
                ' A save replaces the count: every line of the number is deleted, then each
                ' nonblank row is added and numbered 1, 2, … in grid order. A blank GOOD or BAD
                ' goes in as 0 through Val.
                dao.executeSP("INVENTORY_COUNT_DELETE", New Dictionary(Of String, Object) From {{"@REFERENCE", no()}})
                Dim i As Integer = 0
                For Each row As DataRow In lines()
                    i += 1
                    dao.executeSP("INVENTORY_COUNT_ADD", New Dictionary(Of String, Object) From {
                        {"@REFERENCE", no()}, {"@NUM", i}, {"@COUNT_DATE", Format(date1.Value, "yyyy-MM-dd")}, {"@LOCATION", cboLocation.Text},
                        {"@PCODE", row("PCODE").ToString.ToUpper.Trim}, {"@GOOD", Val(row("GOOD").ToString)}, {"@BAD", Val(row("BAD").ToString)}, {"@USERID", UserId}})
                Next
                ' The number stays locked after a save, and the grid reloads the saved lines from
                ' the database.
                txtNo.Enabled = False
                LoadItem()
                MsgBox("Inventory count saved", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim refused As String = refusal()
        If refused <> "" Then
            MsgBox(refused, MsgBoxStyle.Exclamation)
        ElseIf recordexist(no(), "INVENTORY_COUNT", "REFERENCE") = False Then
            MsgBox("No record found to post, save first", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Post inventory count # " & no() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                dao.executeSP("INVENTORY_COUNT_POST", New Dictionary(Of String, Object) From {{"@REFERENCE", no()}, {"@USERID", UserId}})
                MsgBox("Inventory count posted", MsgBoxStyle.Information)
                ' After posting, the form is reset for a new count.
                blank()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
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
