Public Class frmADJTYPESEARCH
    Dim DA As SqlClient.SqlDataAdapter
    Dim DS As DataSet
    Dim SQLCommand As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Set when a load fails, so the reactivation that follows the error message box does not retry
    ''' the load straight away.
    ''' </summary>
    Dim reloadFailed As Boolean

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub frmADJTYPESEARCH_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The failure flag is cleared here, so only one activation is skipped and the next one
        ' reloads normally.
        If reloadFailed Then
            reloadFailed = False
            Exit Sub
        End If
        ' The grid is refilled on every activation. Because Load also fills it, the first showing
        ' runs the query twice.
        LoadADJTYPE()
        data.Focus()
    End Sub

    Private Sub frmADJTYPESEARCH_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadADJTYPE()
        data.Focus()
    End Sub

    ''' <summary>
    ''' Runs the stored procedure ADJTYPESELECTSEARCH with no parameters and binds its result, as
    ''' table "ADJTYPE", to the grid. A new DataSet replaces the previous binding each time.
    ''' </summary>
    Public Sub LoadADJTYPE()
        Try
            OpenConn()
            SQLCommand = New System.Data.SqlClient.SqlCommand("ADJTYPESELECTSEARCH", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            DA = New System.Data.SqlClient.SqlDataAdapter
            DA.SelectCommand = SQLCommand
            DS = New System.Data.DataSet
            DA.Fill(DS, "ADJTYPE")
            data.DataSource = DS.Tables("ADJTYPE")

        Catch ex As Exception
            reloadFailed = True
            MsgBox(ex.Message.ToString)
        Finally
            ' The connection from OpenConn is closed whether the fill succeeded or failed.
            conn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Acts only when txtMode holds "CS". Any other mode leaves this form open and does nothing.
    ''' </summary>
    Sub loadtype()
        Dim r As String = txtMode.Text.ToString

        Select Case r
            Case "CS"
                If data.CurrentCell Is Nothing Then Exit Sub
                With frmCollection
                    .Visible = True
                    .BringToFront()

                    ' Reads the ADJTYPENO column of the selected row and writes it into the
                    ' collection screen's current cell. Nothing is done if the grid has no
                    ' current cell.
                    .dataCS.CurrentCell.Value = data.Item(data.Columns.Item("ADJTYPENO").Index, data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim

                End With
                Me.Close()
        End Select
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        loadtype()
    End Sub

    Private Sub data_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles data.CellContentClick

    End Sub

    ''' <summary>
    ''' Enter picks the current row the same way as Button1, and Escape closes the form like
    ''' Button2.
    ''' </summary>
    Private Sub data_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles data.KeyDown
        If e.KeyCode = Keys.Enter Then
            loadtype()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
