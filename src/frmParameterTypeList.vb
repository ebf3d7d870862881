''' <summary>
''' Lists every PARAMETER_TYPE row, ordered by ID, in a read-only grid for picking. Enter or Button3
''' picks one, and Escape or Button1 closes the form. Picking copies the row's TYPE, trimmed and
''' upper-cased, into the current cell of frmReportItem's grid, and copies its ID into the
''' PARAMETER_TYPE_ID column of that same row.
''' </summary>
Public Class frmParameterTypeList
    Private Sub frmParameterTypeList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call loadList()

        Dim i As Integer
        ' This runs after loadList has bound the table, so the grid's columns exist. If the load
        ' failed, there are no columns to lock.
        For i = 0 To Data.Columns.Count - 1
            Data.Columns(i).ReadOnly = True
        Next
    End Sub
    Private Sub loadList()
        Try
            Call connection.OpenConn()
            SQLCommand = New SqlClient.SqlCommand("select * from PARAMETER_TYPE ORDER BY ID", connection.conn)
            DA = New SqlClient.SqlDataAdapter
            DS = New DataSet
            DA.SelectCommand = SQLCommand
            DA.Fill(DS, "items")
            connection.conn.Close()

            Data.DataSource = DS.Tables("items")


        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
    Private Sub Data_KeyDown(sender As Object, e As KeyEventArgs) Handles Data.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            callLoadSelected()
        End If
    End Sub
    Private Sub callLoadSelected()
        ' With an empty grid there is nothing to copy, so the form stays open.
        If Data.RowCount < 1 Then
            Exit Sub
        End If

        Me.Close()

        Dim l As Integer
        ' The picked row is the one holding the current cell.
        l = Data.CurrentCell.RowIndex
        With frmReportItem
            .Data.CurrentCell.Value = Data.Item(Data.Columns("TYPE").Index, l).Value.ToString.ToUpper.Trim
            .Data.Item(.Data.Columns("PARAMETER_TYPE_ID").Index, .Data.CurrentCell.RowIndex).Value = Data.Item(Data.Columns("ID").Index, l).Value.ToString.ToUpper.Trim
        End With
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        callLoadSelected()
    End Sub
End Class
