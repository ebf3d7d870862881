' Lists posted inventory adjustments of one type, lets the user search them, and hands the
' selected one to other forms. LoadADJ picks the stored procedure from txtType (CREDIT or DEBIT)
' and fills DS with it. It then binds the grid to that table. Filter and Filteradj only build
' views over DS, so they need a prior successful load; otherwise their exceptions leave the grid
' as it was. Search box and grid pass focus between each other with arrow keys, and Enter or
' double-click opens the current row in frmADJPosted.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmADJpostedView
    Dim SQLCommand As SqlCommand
    Dim DS As DataSet
    Dim DA As SqlDataAdapter
    Dim DV As DataView
    ''' <summary>
    ''' Message of the most recent failed load, so repeated activations hitting the same error show
    ''' it only once; a successful load resets it to Nothing so the next failure is shown again.
    ''' </summary>
    Dim lastLoadError As String
    ''' <summary>
    ''' Runs on every activation, so returning from another window reloads the grid from the
    ''' database and drops any search filter. Load errors are shown once and clear the grid.
    ''' </summary>
    Private Sub frmADJpostedView_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            LoadADJ()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub frmADJpostedView_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub frmADJposted_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub
    Sub LoadADJ()
        Try
            OpenConn()
            If txtType.Text = "CREDIT" Then
                SQLCommand = New SqlCommand("INVADJSELECTPOSTED_CM", conn)
            ElseIf txtType.Text = "DEBIT" Then
                SQLCommand = New SqlCommand("INVADJSELECTPOSTED_DM", conn)
            End If
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.ExecuteNonQuery()
            DA = New SqlDataAdapter
            DA.SelectCommand = SQLCommand
            DS = New DataSet
            DA.Fill(DS, "INVADJ")
            dataADJ.DataSource = DS.Tables("INVADJ")
            lastLoadError = Nothing
        Catch ex As Exception
            dataADJ.DataSource = Nothing
            If ex.Message <> lastLoadError Then
                lastLoadError = ex.Message
                MsgBox(ex.Message.ToString.ToUpper)
            End If
        Finally
            ' Runs after success and failure alike, so the shared connection is never left open by
            ' this method.
            conn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Filters the loaded table to rows whose ADJ_TYPE equals the upper-cased type; quotes are
    ''' doubled, so O'NEIL becomes the literal 'O''NEIL'.
    ''' </summary>
    Sub Filteradj()
        Try
            DV = New DataView
            DV.Table = DS.Tables("INVADJ")
            DV.RowFilter = "ADJ_TYPE = " & "'" & txtType.Text.ToString.ToUpper().Replace("'", "''") & "'"
            dataADJ.DataSource = DV
        Catch ex As Exception
            MsgBox(ex.Message.ToString.ToUpper)
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ITEM()
    End Sub

    Private Sub txtType_TextChanged(sender As Object, e As EventArgs) Handles txtType.TextChanged

    End Sub

    ''' <summary>
    ''' Copies the current row's INVADJNO and ADJDATE (month-first) plus this form's type into
    ''' frmADJPosted, then calls that form's LoadADJ before enabling its grid. Any failure, such as
    ''' no current cell on an empty grid, is silently ignored.
    ''' </summary>
    Sub ITEM()
        Try
            With frmADJPosted
                .Visible = True
                .BringToFront()
                .txtNo.Text = dataADJ.Item(dataADJ.Columns.Item("INVADJNO").Index, dataADJ.CurrentCell.RowIndex).Value.ToString.ToUpper
                .txtDate.Text = Format(dataADJ.Item(dataADJ.Columns.Item("ADJDATE").Index, dataADJ.CurrentCell.RowIndex).Value, "MM/dd/yyyy")
                .txtType.Text = txtType.Text.ToString.ToUpper()
                .LoadADJ()
                .datainvadj.Enabled = True
            End With
        Catch ex As Exception
        End Try

    End Sub

    Private Sub dataADJ_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dataADJ.CellContentDoubleClick
        ITEM()
    End Sub

    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            dataADJ.Focus()
        End If
    End Sub

    Private Sub txtno_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        Filter()
    End Sub
    ''' <summary>
    ''' Tries four columns in turn and keeps the first filter that matches any row. For example, a
    ''' match on invadjno means matches in CUSTNAME are never shown.
    ''' </summary>
    Sub Filter()
        Try
            Dim DV As New DataView
            Dim findText As String = EscapeLikeValue(txtFind.Text.ToString)
            ' DataSet table lookup ignores case here, so "invadj" finds the "INVADJ" table filled
            ' by LoadADJ.
            DV.Table = DS.Tables("invadj")
            DV.RowFilter = "invadjno like '*" & findText & "*'"
            If DV.Count = 0 Then
                DV.RowFilter = "DOCNO like '*" & findText & "*'"
                If DV.Count = 0 Then
                    DV.RowFilter = "CUSTCODE like '*" & findText & "*'"
                    If DV.Count = 0 Then
                        DV.RowFilter = "CUSTNAME like '*" & findText & "*'"
                    End If
                End If
            End If
            dataADJ.DataSource = DV
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Makes user text literal inside a RowFilter LIKE pattern: wildcard and bracket characters are
    ''' bracketed and quotes doubled, so "A*B" becomes "A[*]B" and "O'N" becomes "O''N".
    ''' </summary>
    Private Function EscapeLikeValue(ByVal value As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each ch As Char In value
            Select Case ch
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(ch).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(ch)
            End Select
        Next
        Return sb.ToString
    End Function

    Private Sub dataADJ_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dataADJ.CellEnter
        txtcol.Text = dataADJ.Columns(dataADJ.CurrentCell.ColumnIndex).HeaderText
    End Sub
    Private Sub dataADJ_KeyDown(sender As Object, e As KeyEventArgs) Handles dataADJ.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            ITEM()
        ElseIf e.KeyCode = Keys.Up Then
            ' Up on the first row returns focus to the search box, the reverse of Down/Enter in
            ' txtFind.
            If dataADJ.CurrentCell IsNot Nothing AndAlso dataADJ.CurrentCell.RowIndex = 0 Then
                txtFind.Focus()
            End If
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Prints only when the grid has rows, passing the current row's INVADJNO to frmAdjPrint;
        ' errors are shown unchanged.
        If dataADJ.Rows.Count > 0 Then
            Try
                With frmAdjPrint
                    .Visible = True
                    .BringToFront()
                    .Print(dataADJ.Item(dataADJ.Columns.Item("INVADJNO").Index, dataADJ.CurrentCell.RowIndex).Value.ToString.ToUpper)
                End With
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub
End Class
