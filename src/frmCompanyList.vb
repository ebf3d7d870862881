Imports System.Data.SqlClient
Public Class frmCompanyList

    ''' <summary>
    ''' True while a stored company is shown: Save then updates it and Delete removes it. False for a
    ''' new entry, which Save inserts.
    ''' </summary>
    Dim updateMode As Boolean

    ''' <summary>
    ''' Attaches the form to the main MDI window before the first fill of the grid.
    ''' </summary>
    Private Sub frmCompanyList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        LoadList()
    End Sub

    ''' <summary>
    ''' Replaces the grid's data source with every company from CompanyDao. If the query fails, the
    ''' message is shown and the previous rows stay. The list is refreshed after load, after each
    ''' save and after each delete.
    ''' </summary>
    Sub LoadList()
        Try
            Data.DataSource = New CompanyDao().getAllCompany()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A click on a row of the list shows that company for a change or a delete.
    ''' </summary>
    Private Sub Data_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellClick
        ' A click on the header row gives a row index of -1. It is ignored so that the column
        ' lookups below have a real row to read.
        If e.RowIndex < 0 Then Exit Sub
        txtCode.Text = Data("IDNO", e.RowIndex).Value.ToString
        txtName.Text = Data("NAME", e.RowIndex).Value.ToString
        txtAddress.Text = Data("ADDRESS", e.RowIndex).Value.ToString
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
            command.Parameters.AddWithValue("@ADDRESS", txtAddress.Text.Trim.ToUpper)
            command.ExecuteNonQuery()
        Finally
            ' Closes the connection even when ExecuteNonQuery throws.
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in order: code, then name, then a duplicate code for a new entry. The
    ''' statement runs only when all of them pass.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If txtCode.Text.Trim = "" Then
            MsgBox("Code is required", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        ElseIf txtName.Text.Trim = "" Then
            MsgBox("Name is required", MsgBoxStyle.Exclamation)
            txtName.Focus()
        ElseIf Not updateMode AndAlso recordexist(txtCode.Text.Trim.ToUpper, "COMPANY", "IDNO") Then
            MsgBox("Company code already is used", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        Else
            Try
                If updateMode Then
                    ' The code box is disabled in update mode, so only the name and address change
                    ' for the row keyed by that code.
                    execute("update COMPANY set NAME = @NAME, ADDRESS = @ADDRESS where IDNO = @CODE")
                    MsgBox("Company updated", MsgBoxStyle.Information)
                Else
                    execute("insert into COMPANY (IDNO, NAME, ADDRESS) values (@CODE, @NAME, @ADDRESS)")
                    MsgBox("Company saved", MsgBoxStyle.Information)
                    ' After an insert the form switches to update mode and locks the code. A
                    ' second Save then updates the same row instead of being stopped by the
                    ' duplicate check.
                    updateMode = True
                    txtCode.Enabled = False
                End If
                ' Refreshes the grid so it shows the stored, uppercased values.
                LoadList()
            Catch ex As Exception
                MsgBox("Error saving company. " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' A new, unsaved entry has nothing to delete, so the click is ignored.
        If Not updateMode Then Return
        If MsgBox("Sure to delete?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                execute("delete from COMPANY where IDNO = @CODE")
                MsgBox("Company deleted.", MsgBoxStyle.Information)
                ' Resets the form to insert mode before the reload, so no deleted code stays on
                ' screen.
                blank()
                LoadList()
            Catch ex As Exception
                MsgBox("Error deleting company. " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        blank()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the form to insert mode: the code is unlocked, every box is cleared and focus goes
    ''' to the code.
    ''' </summary>
    Private Sub blank()
        updateMode = False
        txtCode.Enabled = True
        txtCode.Text = ""
        txtName.Text = ""
        txtAddress.Text = ""
        txtCode.Focus()
    End Sub

End Class
