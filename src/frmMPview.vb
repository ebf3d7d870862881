Imports System.Data.SqlClient
Public Class frmMPview
    ''' <summary>
    ''' The adapter, the dataset and the command are shared by LoadMP, Delete and Filter, and each
    ''' call to LoadMP replaces them; Filter reads the "MP" table from DS.
    ''' </summary>
    Dim DA As SqlClient.SqlDataAdapter
    Dim DS As DataSet
    Dim SQLCommand As SqlClient.SqlCommand
    ''' <summary>
    ''' The grid reloads every time the form is activated, so changes made in frmMP appear when the
    ''' user returns to this form.
    ''' </summary>
    Private Sub frmMPview_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        LoadMP()
    End Sub

    Private Sub frmMP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        LoadMP()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
    Sub LoadMP()
        Try
            OpenConn()
            SQLCommand = New SqlClient.SqlCommand("MPSELECT", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.ExecuteNonQuery()

            DA = New SqlClient.SqlDataAdapter
            DA.SelectCommand = SQLCommand
            DS = New DataSet
            ' The table name "MP" must match the name that Filter looks up in DS.
            DA.Fill(DS, "MP")
            ' Binding straight to the table replaces any filtered view, so a reload shows every
            ' row even if txtFind still holds text.
            dataMP.DataSource = DS.Tables("MP")

        Catch ex As Exception
            MsgBox(ex.Message.ToUpper)
        Finally
            ' The connection is closed on both success and failure; on failure the grid keeps its
            ' previous source.
            conn.Close()
        End Try
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Editing is allowed only when the user holds the NEW right on code "20018", the same
        ' right that Button1 checks for adding.
        If Access(UserId.ToString, "20018", "NEW") = True Then Edit()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Access(UserId.ToString, "20018", "ERASE") = True Then
            ' The selected MPNO is checked against PAYMENT_MODE before asking for confirmation;
            ' the else branch covers both the case where no cell is selected and the case where
            ' the record has vanished.
            If dataMP.CurrentCell IsNot Nothing AndAlso recordexist(dataMP.Item(dataMP.Columns.Item("MPNO").Index, dataMP.CurrentCell.RowIndex).Value.ToString, "PAYMENT_MODE", "MPNO") = True Then
                If MsgBox("Confirm delete", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then Delete()
            Else
                MsgBox("Unable to delete, no record found. Data maybe change since it was last read", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub
    Public Sub Delete()
        Try
            OpenConn()
            SQLCommand = New SqlClient.SqlCommand("MPDELETE", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            ' Delete reads the key from the current row, so it relies on Button2 having already
            ' checked that CurrentCell is not Nothing.
            SQLCommand.Parameters.AddWithValue("MPNO", dataMP.Item(dataMP.Columns.Item("MPNO").Index, dataMP.CurrentCell.RowIndex).Value.ToString)
            SQLCommand.ExecuteNonQuery()
            MsgBox("Record Deleted")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub
    Public Sub Edit()
        Try
            With frmMP
                .Visible = True
                .BringToFront()
                ' The key box is locked in edit mode so that the record being edited keeps its
                ' MPNO.
                .txtNO.Enabled = False
                .txtNO.Text = dataMP.Item(dataMP.Columns.Item("MPNO").Index, dataMP.CurrentCell.RowIndex).Value.ToString
                .txtDescript.Text = dataMP.Item(dataMP.Columns.Item("descript").Index, dataMP.CurrentCell.RowIndex).Value.ToString

                .txtcdate.Text = dataMP.Item(dataMP.Columns.Item("cdate").Index, dataMP.CurrentCell.RowIndex).Value
                .txtCuserID.Text = dataMP.Item(dataMP.Columns.Item("cuserid").Index, dataMP.CurrentCell.RowIndex).Value.ToString
                .txtCuserName.Text = dataMP.Item(dataMP.Columns.Item("cusername").Index, dataMP.CurrentCell.RowIndex).Value.ToString
                .txtLdatemodi.Text = dataMP.Item(dataMP.Columns.Item("ldatemodi").Index, dataMP.CurrentCell.RowIndex).Value.ToString
                .txtUserID.Text = dataMP.Item(dataMP.Columns.Item("userid").Index, dataMP.CurrentCell.RowIndex).Value.ToString
                .txtUsername.Text = dataMP.Item(dataMP.Columns.Item("username").Index, dataMP.CurrentCell.RowIndex).Value.ToString
            End With
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
    Private Sub dataMP_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dataMP.CellContentDoubleClick
        Edit()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Access(UserId.ToString, "20018", "NEW") = True Then 'ADD
            With frmMP
                .Visible = True
                .BringToFront()
                .txtNO.Enabled = True
                ' Only the key and description are cleared for a new record; the audit boxes keep
                ' whatever values the last edit left in them.
                .txtNO.Text = ""
                .txtDescript.Text = ""
            End With
        End If
    End Sub

    Private Sub dataMP_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dataMP.CellContentClick

    End Sub

    Private Sub dataMP_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dataMP.CellEnter
        ' The header text becomes the column name in Filter's RowFilter, so a header that differs
        ' from its column name makes filtering on that column fail.
        txtCol.Text = dataMP.Columns.Item(dataMP.CurrentCell.ColumnIndex).HeaderText
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        Filter()
    End Sub
    Public Sub Filter()
        Try
            Dim findstr As New DataView

            findstr.Table = DS.Tables("MP")
            ' For example, after entering a cell under the header "descript" and typing "abc", the
            ' filter becomes descript LIKE '*abc*' once the text passes through escapeLike and
            ' quotErr.
            findstr.RowFilter = txtCol.Text.ToString & " LIKE '*" & quotErr(escapeLike(Trim(txtFind.Text.ToString))) & "*'"
            dataMP.DataSource = findstr
            If dataMP.RowCount = Nothing Then
                Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
