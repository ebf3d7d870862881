' Lets the user look up an area code: it loads the whole areacode table into a grid, filters it in
' memory as the search box changes, and passes the chosen code to a customer or CIS form. Load and
' every Activated event reload the table and clear the search box. A failed load sets
' reloadFailed, so the next activation skips one reload instead of repeating the error. Keyboard
' handlers move focus between the search box and the grid, and Enter or Button1 sends the current
' row on through LoadSelected.
Imports System.ComponentModel
Imports System.Data.SqlClient
Public Class frmAreaCodeSearch

    Dim SQLCommand As SqlCommand
    Dim DA As SqlDataAdapter
    Dim DS As DataSet
    Dim reloadFailed As Boolean

    Private Sub frmAreaCodeSearch_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The flag is cleared here, so a single failure skips only one activation.
        If reloadFailed Then
            reloadFailed = False
            Exit Sub
        End If
        LoadItem()
        txtFind.Text = ""
        txtFind.Focus()
    End Sub

    Private Sub frmAreaCodeSearch_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadItem()
        txtFind.Text = ""
        txtFind.Focus()
        Data.ReadOnly = True
        Dim i As Integer
        For i = 0 To Data.Columns.Count - 1
            Data.Columns.Item(i).ReadOnly = True
        Next
    End Sub

    Sub LoadItem()
        Try
            OpenConn()
            ' Rows come back sorted by areacode, and filtered views keep that order.
            SQLCommand = New SqlCommand("select * from areacode order by areacode", conn)
            DA = New SqlDataAdapter
            DA.SelectCommand = SQLCommand
            DS = New DataSet
            DA.Fill(DS, "item")
            Data.DataSource = DS.Tables("item")
        Catch ex As Exception
            reloadFailed = True
            MsgBox(ex.Message.ToString)
        Finally
            ' The connection is closed whether or not Fill succeeded.
            conn.Close()
        End Try
    End Sub

    Sub Filter()
        Dim DV As New DataView
        Try
            ' Single quotes are doubled so the text can sit inside the quoted RowFilter literal.
            Dim findText As String = escapeLike(txtFind.Text.ToString).Replace("'", "''")
            DV.Table = DS.Tables("item")
            ' Each column is tried in turn, and the first one with any match wins. If nothing
            ' matches, the view is left on the empty zipcode filter.
            DV.RowFilter = "areacode like '*" & findText & "*'"
            If DV.Count = 0 Then
                DV.RowFilter = "province like '*" & findText & "*'"
                If DV.Count = 0 Then
                    DV.RowFilter = "city like '*" & findText & "*'"
                    If DV.Count = 0 Then
                        DV.RowFilter = "zipcode like '*" & findText & "*'"
                    End If
                End If
            End If
            ' If any step above throws, the grid keeps its previous source.
            Data.DataSource = DV
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtfind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Data.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub

    Private Sub txtfind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        Filter()
    End Sub

    Private Sub data_KeyDown(sender As Object, e As KeyEventArgs) Handles Data.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Up returns to the search box only from the first row, or when no row is selected.
            If Data.CurrentRow Is Nothing OrElse Data.CurrentRow.Index = 0 Then
                txtFind.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Data.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            LoadSelected()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        LoadSelected()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Sub LoadSelected()
        Try
            ' Any mode other than CUSTOMER or CIS does nothing. Only CIS closes this form
            ' afterwards.
            Select Case txtmode.Text.ToString
                Case "CUSTOMER"
                    With frmCustomer
                        ' If no row is current, this throws, and the error message is shown below.
                        .txtAreaCode.Text = Data(Data.Columns("areacode").Index, Data.CurrentRow.Index).Value.ToString.ToUpper.Trim
                        .LoadArea()
                        .Visible = True
                        .BringToFront()
                        .txtAreaCode.Focus()
                    End With
                Case "CIS"
                    With frmCIS
                        .txtAreaCode.Text = Data(Data.Columns("areacode").Index, Data.CurrentRow.Index).Value.ToString.ToUpper.Trim
                        .LoadArea()
                        .Visible = True
                        .BringToFront()
                        .txtAreaCode.Focus()
                    End With
                    Me.Close()
                    Exit Select
                Case Else
                    Exit Select
            End Select
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub


End Class
