Imports System.Data.SqlClient
Public Class frmPlateNumber

    ''' <summary>
    ''' True while a stored plate number is shown: Save then updates it and Delete removes it. False for a
    ''' new entry, which Save inserts.
    ''' </summary>
    Dim updateMode As Boolean

    Private Sub frmPlateNumber_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        LoadList()
    End Sub

    Sub LoadList()
        Try
            ' OpenConn and conn are shared. The Finally closes the connection whether or not the
            ' fill succeeds.
            OpenConn()
            Dim table As New DataTable
            Dim adapter As New SqlDataAdapter(New SqlCommand("select PLATE_NO, DESCRIPTION from PLATE_NUMBER order by PLATE_NO", conn))
            adapter.Fill(table)
            Data.DataSource = table
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A click on a row of the list shows that plate number for a change or a delete.
    ''' </summary>
    Private Sub Data_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellClick
        ' A click on the header row gives a row index of -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        txtCode.Text = Data("PLATE_NO", e.RowIndex).Value.ToString
        txtName.Text = Data("DESCRIPTION", e.RowIndex).Value.ToString
        updateMode = True
        ' The code is locked while a stored record is shown; New unlocks it.
        txtCode.Enabled = False
    End Sub

    Sub execute(ByVal sql As String)
        Try
            OpenConn()
            Dim command As New SqlCommand(sql, conn)
            command.Parameters.AddWithValue("@CODE", txtCode.Text.Trim.ToUpper)
            command.Parameters.AddWithValue("@NAME", txtName.Text.Trim.ToUpper)
            command.ExecuteNonQuery()
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If txtCode.Text.Trim = "" Then
            MsgBox("Plate no is required", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        ElseIf txtName.Text.Trim = "" Then
            MsgBox("Description is required", MsgBoxStyle.Exclamation)
            txtName.Focus()
        ElseIf Not updateMode AndAlso recordexist(txtCode.Text.Trim.ToUpper, "PLATE_NUMBER", "PLATE_NO") Then
            MsgBox("Plate number code already is used", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        Else
            Try
                If updateMode Then
                    ' The update changes only the description. The code is the key and cannot be
                    ' edited here.
                    execute("update PLATE_NUMBER set DESCRIPTION = @NAME where PLATE_NO = @CODE")
                    MsgBox("Plate number updated", MsgBoxStyle.Information)
                Else
                    execute("insert into PLATE_NUMBER (PLATE_NO, DESCRIPTION) values (@CODE, @NAME)")
                    MsgBox("Plate number saved", MsgBoxStyle.Information)
                    ' After an insert the form switches to update mode, so a second Save updates
                    ' this row instead of inserting it again.
                    updateMode = True
                    txtCode.Enabled = False
                End If
                LoadList()
            Catch ex As Exception
                MsgBox("Error saving plate number. " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Delete works only on a stored record, either picked from the list or just saved.
        If Not updateMode Then Return
        If MsgBox("Sure to delete?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                execute("delete from PLATE_NUMBER where PLATE_NO = @CODE")
                MsgBox("Plate number deleted.", MsgBoxStyle.Information)
                ' blank clears the boxes and returns to new-entry mode before the list is
                ' reloaded.
                blank()
                LoadList()
            Catch ex As Exception
                MsgBox("Error deleting plate number. " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        blank()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub blank()
        ' Resets the form to new-entry mode: the code box is unlocked, both boxes are empty and
        ' focus goes to the code.
        updateMode = False
        txtCode.Enabled = True
        txtCode.Text = ""
        txtName.Text = ""
        txtCode.Focus()
    End Sub

End Class
