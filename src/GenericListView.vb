Imports System.Data.SqlClient
''' <summary>
''' One list screen for any ICrudList: it shows FieldList of TableName ordered by SortField, hides
''' archived rows (DELETED set) when the list has an archive field, searches SearchFieldList, and
''' hands New, View and Delete to the list's DataEntryForm. A list without an entry form is
''' read-only. The list is read again on every activation, so changes made in the entry form show
''' when the user comes back.
''' </summary>
Public Class GenericListView
    Private list As ICrudList
    Private viewId As String

    ''' <summary>
    ''' Called before the form is shown; viewId is the key ViewFactory.removeReference matches.
    ''' </summary>
    Public Sub setDelegate(ByVal mList As ICrudList, ByVal mViewId As String)
        list = mList
        viewId = mViewId
        Me.Text = list.TableDisplayName()
        Dim canEdit As Boolean = list.DataEntryForm() IsNot Nothing
        Button4.Visible = canEdit
        Button2.Visible = canEdit
        Button5.Visible = canEdit
    End Sub

    Private Sub GenericListView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadList()
    End Sub

    ' Under Mono a click on a list behind an entry form raises no Activated; focus still comes to it.
    Private Sub GenericListView_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated, MyBase.GotFocus, grid.Enter
        loadList()
    End Sub

    ''' <summary>
    ''' Reads the rows that match the search text (LIKE %text% on any search column), keeping the
    ''' selected record selected when it is still there.
    ''' </summary>
    Sub loadList()
        Dim selectedKey As Object = currentKey()
        Dim where As New List(Of String)
        If list.HasArchiveField() Then where.Add("DELETED IS NULL")
        Dim find As String = txtFind.Text.Trim
        If find <> "" Then
            where.Add("(" & String.Join(" OR ", list.SearchFieldList().Select(Function(f) f & " LIKE @FIND")) & ")")
        End If
        Dim sql As String = "SELECT " & String.Join(", ", list.FieldList()) & " FROM " & list.TableName()
        If where.Count > 0 Then sql &= " WHERE " & String.Join(" AND ", where)
        sql &= " ORDER BY " & list.SortField()
        Dim dt As New DataTable
        Try
            OpenConn()
            Dim command As New SqlCommand(sql, conn)
            command.Parameters.AddWithValue("@FIND", "%" & find & "%")
            Dim adapter As New SqlDataAdapter(command)
            adapter.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
        grid.DataSource = dt
        grid.AutoResizeColumns()
        If grid.RowCount > 0 Then
            Dim row As DataGridViewRow = grid.Rows(0)
            If selectedKey IsNot Nothing Then
                row = grid.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) r.Cells(list.KeyField()).Value.ToString = selectedKey.ToString)
                If row Is Nothing Then row = grid.Rows(0)
            End If
            grid.CurrentCell = row.Cells(0)
        End If
        loadCount()
    End Sub

    Private Function currentKey() As Object
        If grid.CurrentRow Is Nothing OrElse Not grid.Columns.Contains(list.KeyField()) Then Return Nothing
        Return grid(list.KeyField(), grid.CurrentRow.Index).Value
    End Function

    Private Sub loadCount()
        If grid.RowCount <= 0 OrElse grid.CurrentRow Is Nothing Then
            lblCount.Text = "No record found"
        Else
            lblCount.Text = grid.CurrentRow.Index + 1 & " of " & grid.RowCount
        End If
    End Sub

    Private Sub grid_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles grid.CellEnter
        loadCount()
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        loadList()
    End Sub

    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = Keys.Down AndAlso grid.RowCount > 0 Then grid.Focus()
    End Sub

    Private Sub grid_KeyDown(sender As Object, e As KeyEventArgs) Handles grid.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            viewSelected()
        End If
    End Sub

    Private Sub grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid.CellDoubleClick
        If e.RowIndex >= 0 Then viewSelected()
    End Sub

    Private Sub viewSelected()
        Dim key As Object = currentKey()
        If key Is Nothing Then
            MsgBox("No selected record", MsgBoxStyle.Exclamation)
        ElseIf list.DataEntryForm() IsNot Nothing Then
            list.DataEntryForm().ViewFromList(key)
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        viewSelected()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        list.DataEntryForm().NewFromList()
    End Sub

    ''' <summary>
    ''' DeleteFromList asks, archives or deletes and reports by itself; the list is read again after.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim key As Object = currentKey()
        If key Is Nothing Then
            MsgBox("No selected record", MsgBoxStyle.Exclamation)
            Return
        End If
        list.DataEntryForm().DeleteFromList(key)
        loadList()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
