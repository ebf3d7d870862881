Imports System.Data.SqlClient
''' <summary>
''' Keeps the CHANNEL table: the grid lists each CHNCODE and CHNNAME, a row click loads one, and
''' Save, Delete and New work on the text boxes, with updateMode choosing between insert and update.
''' </summary>
Public Class frmChannel

    ''' <summary>
    ''' True while a stored channel is shown: Save then updates it and Delete removes it. False for a
    ''' new entry, which Save inserts.
    ''' </summary>
    Dim updateMode As Boolean

    Private Sub frmChannel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        LoadList()
    End Sub

    ''' <summary>
    ''' Reads straight from CHANNEL; a failure shows its message and the grid keeps what it had.
    ''' </summary>
    Sub LoadList()
        Try
            OpenConn()
            Dim table As New DataTable
            Dim adapter As New SqlDataAdapter(New SqlCommand("select CHNCODE, CHNNAME from CHANNEL order by CHNCODE", conn))
            adapter.Fill(table)
            Data.DataSource = table
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A click on a row of the list shows that channel for a change or a delete.
    ''' </summary>
    Private Sub Data_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellClick
        ' The header row reports RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        txtCode.Text = Data("chncode", e.RowIndex).Value.ToString
        txtName.Text = Data("chnname", e.RowIndex).Value.ToString
        updateMode = True
        ' The code is locked while a stored record is shown; New unlocks it.
        txtCode.Enabled = False
    End Sub

    ''' <summary>
    ''' One runner for insert, update and delete: both parameters are always bound from the boxes,
    ''' upper-cased and trimmed. Errors pass to the calling button's Catch after the connection is
    ''' closed.
    ''' </summary>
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
            MsgBox("Code is required", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        ElseIf txtName.Text.Trim = "" Then
            MsgBox("Description is required", MsgBoxStyle.Exclamation)
            txtName.Focus()
        ElseIf Not updateMode AndAlso recordexist(txtCode.Text.Trim.ToUpper, "CHANNEL", "CHNCODE") Then
            MsgBox("Channel code already is used", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        Else
            Try
                If updateMode Then
                    execute("update CHANNEL set CHNNAME = @NAME where CHNCODE = @CODE")
                    MsgBox("Channel updated", MsgBoxStyle.Information)
                Else
                    execute("insert into CHANNEL (CHNCODE, CHNNAME) values (@CODE, @NAME)")
                    MsgBox("Channel saved", MsgBoxStyle.Information)
                    ' Once inserted, the channel stays shown in update mode, so a second Save
                    ' updates it instead of failing the duplicate check.
                    updateMode = True
                    txtCode.Enabled = False
                End If
                ' The list is reloaded after either branch so the grid shows the change.
                LoadList()
            Catch ex As Exception
                MsgBox("Error saving channel. " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Delete is ignored until a stored channel is shown.
        If Not updateMode Then Return
        If MsgBox("Sure to delete?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                execute("delete from CHANNEL where CHNCODE = @CODE")
                MsgBox("Channel deleted.", MsgBoxStyle.Information)
                ' The boxes are cleared before the reload so the removed channel does not remain
                ' shown in update mode.
                blank()
                LoadList()
            Catch ex As Exception
                MsgBox("Error deleting channel. " & ex.Message, MsgBoxStyle.Critical)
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
        ' Puts the form back to a new entry: insert mode, code box unlocked, both boxes empty.
        updateMode = False
        txtCode.Enabled = True
        txtCode.Text = ""
        txtName.Text = ""
        txtCode.Focus()
    End Sub

End Class
