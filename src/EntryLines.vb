''' <summary>
''' The typed lines of a document's grid bound to its table. The grid keeps no new-row line of its own,
''' as Mono's grid puts what is typed into that line on other lines: a blank last line of the table
''' takes the next entry, and a new blank line follows as soon as a value is typed into it.
''' </summary>
Public Module EntryLines

    ''' <summary>Call after binding the grid: turns its new-row line off and adds the blank last line.</summary>
    Public Sub keep(grid As DataGridView)
        grid.AllowUserToAddRows = False
        RemoveHandler grid.CellEndEdit, AddressOf lineEdited
        AddHandler grid.CellEndEdit, AddressOf lineEdited
        RemoveHandler grid.PreviewKeyDown, AddressOf tabbed
        AddHandler grid.PreviewKeyDown, AddressOf tabbed
        RemoveHandler grid.EditingControlShowing, AddressOf editing
        AddHandler grid.EditingControlShowing, AddressOf editing
        addBlank(grid)
    End Sub

    ''' <summary>Call before the lines are checked and saved: ends the edit and takes out the blank lines.</summary>
    Public Sub drop(grid As DataGridView)
        grid.EndEdit()
        For Each row As DataRow In table(grid).Select()
            If isBlank(row) Then row.Delete()
        Next
    End Sub

    Private Function table(grid As DataGridView) As DataTable
        If TypeOf grid.DataSource Is DataView Then Return CType(grid.DataSource, DataView).Table
        Return CType(grid.DataSource, DataTable)
    End Function

    ''' <summary>Nothing typed: each value is empty, the column's default or a 0 worked out on the line.</summary>
    Private Function isBlank(row As DataRow) As Boolean
        Return row.Table.Columns.Cast(Of DataColumn).All(Function(col) (row(col) & "").ToString.Trim = "" OrElse
            Object.Equals(row(col), col.DefaultValue) OrElse (Not TypeOf row(col) Is String AndAlso IsNumeric(row(col)) AndAlso Val(row(col) & "") = 0))
    End Function

    Private Sub addBlank(grid As DataGridView)
        Dim lines As DataTable = table(grid)
        Dim rows As DataRow() = lines.Select()
        If rows.Length = 0 OrElse Not isBlank(rows(rows.Length - 1)) Then lines.Rows.Add(lines.NewRow)
    End Sub

    Private Sub editing(sender As Object, e As DataGridViewEditingControlShowingEventArgs)
        RemoveHandler e.Control.PreviewKeyDown, AddressOf tabbed
        AddHandler e.Control.PreviewKeyDown, AddressOf tabbed
    End Sub

    ''' <summary>
    ''' Tab from a line's last visible cell goes on to the next line's first visible cell. Mono's grid moves
    ''' to the hidden column after it instead and is left with no current cell.
    ''' </summary>
    Private Sub tabbed(sender As Object, e As PreviewKeyDownEventArgs)
        If e.KeyCode <> Keys.Tab OrElse e.Shift Then Return
        Dim grid As DataGridView = If(TypeOf sender Is DataGridView, sender, CType(sender, IDataGridViewEditingControl).EditingControlDataGridView)
        Dim shown = grid.Columns.Cast(Of DataGridViewColumn).Where(Function(col) col.Visible).OrderBy(Function(col) col.DisplayIndex).ToList
        If grid.CurrentCell Is Nothing OrElse shown.Count = 0 OrElse grid.CurrentCell.OwningColumn IsNot shown.Last Then Return
        Dim row As Integer = grid.CurrentCell.RowIndex
        grid.BeginInvoke(New Action(Sub() If row + 1 < grid.RowCount Then grid.CurrentCell = grid(shown.First.Index, row + 1)))
    End Sub

    Private Sub lineEdited(sender As Object, e As DataGridViewCellEventArgs)
        addBlank(CType(sender, DataGridView))
    End Sub
End Module
