' Lists returns for a date range in one grid and the items of the selected return in a second
' grid, each fetched by a stored procedure through the shared connection, command and adapter.
' Form load, the search button and every cell entry in the header grid call LoadItem, which reads
' the invoice from the current header row, so the header grid must be filled first. The find box
' filters the cached header DataSet in memory without querying again. The print and open buttons
' pass the selected invoice to other forms.
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.SqlClient
Imports System.Text
Imports System.IO.StringReader

Public Class frmBrowseReturn
    ''' <summary>
    ''' Holds the last header result; Filter reads it, so it changes only when searchHead runs
    ''' again.
    ''' </summary>
    Dim dshead As DataSet
    Private Sub frmBrowseReturn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = frmMain
        searchHead()
        LoadItem()
        ' Runs after the first LoadItem bound the item table, so only the columns it created
        ' become read-only and stop sorting on header clicks.
        For col As Integer = 0 To dataItem.Columns.Count - 1
            dataItem.Columns(col).SortMode = DataGridViewColumnSortMode.Programmatic
            dataItem.Columns(col).ReadOnly = True
        Next
    End Sub
    Private Sub searchHead()
        Try
            OpenConn()
            SQLCommand = New SqlCommand("BROWSERETURNHEAD", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            ' The dates are sent as date values, so any time part of the pickers is
            ' dropped.
            SQLCommand.Parameters.AddWithValue("date1", date1.Value.Date)
            SQLCommand.Parameters.AddWithValue("date2", date2.Value.Date)


            DA = New SqlDataAdapter
            DA.SelectCommand = SQLCommand
            dshead = New DataSet

            ' Filter looks up the table by this "item" name.
            DA.Fill(dshead, "item")
            dataHead.DataSource = dshead.Tables("item")

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub
    Public Sub LoadItem()
        ' With no header rows there is no invoice to read, so the item grid keeps whatever it
        ' showed before.
        If (dataHead.RowCount = 0) Then Exit Sub
        Try
            OpenConn()
            SQLCommand = New SqlCommand("selectreturnitem", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            ' The invoice comes from the current header row, upper-cased and trimmed before it is
            ' sent.
            SQLCommand.Parameters.AddWithValue("@invoice", dataHead(dataHead.Columns("invoice").Index, dataHead.CurrentCell.RowIndex).Value.ToString().ToUpper().Trim())
            DA = New SqlDataAdapter
            DA.SelectCommand = SQLCommand
            DS = New DataSet

            DA.Fill(DS, "item")
            dataItem.DataSource = DS.Tables("item")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        searchHead()
        LoadItem()
    End Sub

    Private Sub dataHead_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dataHead.CellEnter
        If (dataHead.RowCount = 0) Then Exit Sub
        LoadItem()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Escapes text for a DataView LIKE literal: wildcards and brackets are wrapped in brackets so
    ''' they match literally, and single quotes are doubled so the literal stays closed. For
    ''' example, A*B'C becomes A[*]B''C.
    ''' </summary>
    Private Function EscapeFilter(value As String) As String
        Dim sb As New StringBuilder
        For Each ch As Char In value
            Select Case ch
                Case "*"c, "%"c, "["c, "]"c
                    sb.Append("[").Append(ch).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(ch)
            End Select
        Next
        Return sb.ToString()
    End Function
    Public Sub Filter()
        Dim dv As New DataView
        Try
            dv.Table = dshead.Tables("item")
            ' Columns are tried in the order invoice, custcode, custname, smcode, and the first
            ' with any match wins. If none match, the smcode filter stays and the grid shows no
            ' rows. Empty text gives '**', which matches every row whose invoice is not null.
            dv.RowFilter = "invoice like '*" & EscapeFilter(txtFind.Text.ToString) & "*'"
            If dv.Count = 0 Then
                dv.RowFilter = "custcode like '*" & EscapeFilter(txtFind.Text.ToString) & "*'"
                If dv.Count = 0 Then
                    dv.RowFilter = "custname like '*" & EscapeFilter(txtFind.Text.ToString) & "*'"
                    If dv.Count = 0 Then
                        dv.RowFilter = "smcode like '*" & EscapeFilter(txtFind.Text.ToString) & "*'"
                    End If
                End If
            End If
            ' Rebinding the header grid to the view fires CellEnter, so the item grid follows the
            ' filtered selection.
            dataHead.DataSource = dv
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        Filter()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If (dataHead.Rows.Count = 0) Then Exit Sub
        Try
            ' Printing goes ahead only when recordexist returns true for this invoice, "RETURNS"
            ' and "invoice"; otherwise the warning is shown.
            If (recordexist(dataHead(dataHead.Columns("invoice").Index, dataHead.CurrentCell.RowIndex).Value.ToString().ToUpper().Trim(), "RETURNS", "invoice")) Then
                With frmReturnPrint
                    .Visible = True
                    .BringToFront()
                    .Print(dataHead(dataHead.Columns("invoice").Index, dataHead.CurrentCell.RowIndex).Value.ToString().ToUpper().Trim())
                End With
            Else
                MsgBox("No record found, Data may be not yet save or change since it was last read", MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If (dataHead.RowCount = 0) Then Exit Sub
        ' The posted value is compared as text, so anything other than "0" or "1", such as a null
        ' that becomes "", opens nothing.
        Select Case dataHead(dataHead.Columns("posted").Index, dataHead.CurrentCell.RowIndex).Value.ToString()
            Case "0" 'Not posted
                Try
                    With frmReturn
                        .Visible = True
                        .BringToFront()
                        ' The invoice box is filled before the load calls and is locked only after
                        ' them.
                        .txtInvoiceNo.Text = dataHead(dataHead.Columns("invoice").Index, dataHead.CurrentCell.RowIndex).Value.ToString().ToUpper().Trim()
                        .LoadUpdate()
                        .LoadItem()
                        .txtInvoiceNo.Enabled = False
                        .TotalCost()
                    End With
                Catch ex As Exception
                    MsgBox(ex.Message.ToString)
                End Try
            Case "1" 'Posted
                Try
                    With frmReturnPosted
                        .Visible = True
                        .BringToFront()
                        .txtNo.Text = dataHead(dataHead.Columns("invoice").Index, dataHead.CurrentCell.RowIndex).Value.ToString().ToUpper().Trim()
                        .loadhead()
                        .LoadItem()
                        .TotalCost()
                    End With
                Catch ex As Exception
                    MsgBox(ex.Message.ToString)
                End Try
        End Select
    End Sub
End Class
