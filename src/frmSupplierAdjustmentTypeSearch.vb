''' <summary>
''' Lets the user pick a supplier adjustment type and hands its code back to a calling screen. Each
''' time the form becomes visible it reads every type again into table and the grid, and typing in
''' the find box filters a view of that table. Enter in the grid, a double-click or the select
''' button calls LoadSelected, which routes the code by mode, set beforehand through setMode. Escape
''' in either the find box or the grid closes the form.
''' </summary>
Public Class frmSupplierAdjustmentTypeSearch
    ''' <summary>
    ''' Holds the full, unfiltered list, so each filter starts again from all the rows instead of
    ''' from the last view.
    ''' </summary>
    Dim table As DataTable
    ''' <summary>
    ''' Set by the caller before the form is shown, and read only by LoadSelected.
    ''' </summary>
    Dim mode As String

    ''' <summary>
    ''' Each opening reads the adjustment types again and clears the search.
    ''' </summary>
    Private Sub frmSupplierAdjustmentTypeSearch_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            LoadItem()
            txtFind.Text = ""
            txtFind.Focus()
        End If
    End Sub

    Sub LoadItem()
        Try
            table = New SupplierAdjustmentTypeDao().getAdjustmentTypeAll()
            Data.DataSource = table
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Sub Filter()
        ' Any error while filtering is swallowed, and the grid keeps its last contents.
        Try
            ' Single quotes are doubled after escapeLike, so a quote typed in the box stays inside
            ' the filter's string literals.
            Dim find As String = escapeLike(txtFind.Text).Replace("'", "''")
            Dim dv As New DataView(table)
            ' The '*' on both sides makes this a contains match. For example, "AD" keeps a row
            ' whose code or description holds "AD" anywhere.
            dv.RowFilter = "CODE like '*" & find & "*' or DESCRIPTION like '*" & find & "*'"
            Data.DataSource = dv
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        Filter()
    End Sub

    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown
        ' Down or Enter moves the focus from the find box into the grid without choosing a row.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Data.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub Data_KeyDown(sender As Object, e As KeyEventArgs) Handles Data.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the grid from moving to the next row, so the row under
            ' the cursor is the one handed back.
            e.Handled = True
            LoadSelected()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub Data_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellDoubleClick
        LoadSelected()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        LoadSelected()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Public Sub setMode(ByVal mMode As String)
        Me.mode = mMode
    End Sub

    ''' <summary>
    ''' Hands the chosen adjustment type code to the screen named by the mode and closes. With no
    ''' row chosen nothing is handed back.
    ''' </summary>
    Sub LoadSelected()
        If Data.CurrentRow Is Nothing Then Exit Sub
        Dim code As String = Data("CODE", Data.CurrentRow.Index).Value.ToString.ToUpper.Trim
        ' Only the "SUPPLIER_ADJUSTMENT" mode hands the code on; any other mode just closes the
        ' form.
        Select Case mode
            Case "SUPPLIER_ADJUSTMENT"
                frmSupplierAdjustment.loadAdjustmentSearch(code)
        End Select
        Me.Close()
    End Sub

End Class
