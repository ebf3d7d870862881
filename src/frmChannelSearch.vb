' Shows every row of the channel table in a grid ordered by chncode and narrows it as the user
' types into txtFind. The loaded DataSet is kept in a field so that Filter can build views over it
' without querying the database again. When txtmode is "CUSTOMER", confirming a row copies its
' code into frmCustomer, asks that form to load the channel and closes this one. Keyboard handlers
' move focus between the search box and the grid.
Imports System.Data.SqlClient

Public Class frmChannelSearch
    Dim SQLCommand As SqlClient.SqlCommand
    Dim DA As SqlClient.SqlDataAdapter
    Dim DS As DataSet
    ''' <summary>
    ''' Set when a load fails, so the next activation skips one reload; closing the error box
    ''' reactivates the form, and without this the failing load and its message would repeat.
    ''' </summary>
    Dim reloadFailed As Boolean
    Private Sub frmChannelSearch_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If reloadFailed Then
            reloadFailed = False
            Exit Sub
        End If

        LoadItem()
        txtFind.Text = ""
        txtFind.Focus()
    End Sub
    Private Sub frmChannelSearch_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadItem()
        txtFind.Text = ""
        txtFind.Focus()

        ' Both the grid and each of its columns are locked so the list only serves for picking a
        ' row.
        Data.ReadOnly = True
        For i = 0 To Data.Columns.Count - 1
            Data.Columns(i).ReadOnly = True
        Next

    End Sub
    Sub LoadItem()
        Try
            OpenConn()
            SQLCommand = New SqlClient.SqlCommand("select * from channel order by chncode", conn)
            DA = New SqlClient.SqlDataAdapter
            DA.SelectCommand = SQLCommand
            DS = New DataSet
            ' The table is named "item", and Filter looks it up by that name.
            DA.Fill(DS, "item")
            Data.DataSource = DS.Tables("item")
        Catch ex As Exception
            reloadFailed = True
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub
    Sub Filter()
        Dim dv As New DataView
        Try
            ' Single quotes are doubled because the text is placed inside a quoted RowFilter
            ' literal.
            Dim find As String = escapeLike(txtFind.Text.ToString).Replace("'", "''")
            dv.Table = DS.Tables("item")
            ' Matches on code first and falls back to name only if no code matches; typing "AB"
            ' shows codes containing AB, or else names containing AB.
            dv.RowFilter = "chncode like '*" & find & "*'"
            If dv.Count = 0 Then
                dv.RowFilter = "chnname like '*" & find & "*'"
            End If
            Data.DataSource = dv
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtfind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Data.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub txtfind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        Filter()

    End Sub
    Private Sub data_KeyDown(sender As Object, e As KeyEventArgs) Handles Data.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Up returns to the search box only from the first row, or when there is no current
            ' row.
            If Data.CurrentRow Is Nothing OrElse Data.CurrentRow.Index = 0 Then
                txtFind.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Data.Focus()
        ElseIf e.KeyCode = Keys.Return Then
            LoadSelected()
        End If
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        LoadSelected()
    End Sub
    Sub LoadSelected()
        Try
            Select Case txtmode.Text.ToString

                Case "CUSTOMER"


                    ' Needs a current row; without one this throws, and the catch shows the
                    ' message.
                    frmCustomer.txtChannel.Text = Data(Data.Columns("chncode").Index, Data.CurrentRow.Index).Value.ToString.ToUpper.Trim
                    With frmCustomer
                        .Visible = True
                        .BringToFront()
                        .LoadChannel()
                        .txtChannel.Focus()
                    End With
                    Me.Close()
                ' Other modes do nothing, and the form stays open.
                Case Else

            End Select

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
End Class
