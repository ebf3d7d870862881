Imports System.Data.SqlClient
Public Class frmSupplier

    ''' <summary>
    ''' True while a stored supplier is shown: Save then updates it and Delete removes it. False for a
    ''' new entry, which Save inserts.
    ''' </summary>
    Dim updateMode As Boolean

    Private Sub frmSupplier_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        Try
            ' The terms list uses CODE both as the shown text and as the value, so SelectedValue
            ' is the terms code itself.
            cboTerms.DataSource = New TermsDao().getAllTerms()
            cboTerms.DisplayMember = "CODE"
            cboTerms.ValueMember = "CODE"
            ' No term is preselected, so a new supplier starts with an empty choice.
            cboTerms.SelectedIndex = -1
        Catch ex As Exception
            ' If the terms fail to load, only a message is shown, and the supplier list below
            ' still loads.
            MsgBox("Error loading terms. " & ex.Message)
        End Try
        LoadList()
    End Sub

    Sub LoadList()
        Try
            Data.DataSource = New SupplierDao().getSupplierList()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A click on a row of the list shows that supplier for a change or a delete.
    ''' </summary>
    Private Sub Data_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellClick
        ' A click on the header row gives RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        txtCode.Text = Data("SPCODE", e.RowIndex).Value.ToString
        txtName.Text = Data("SPNAME", e.RowIndex).Value.ToString
        txtContact.Text = Data("CONTACT", e.RowIndex).Value.ToString
        cboTerms.SelectedValue = Data("TERMS", e.RowIndex).Value.ToString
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
            command.Parameters.AddWithValue("@CONTACT", txtContact.Text.Trim.ToUpper)
            command.Parameters.AddWithValue("@TERMS", If(cboTerms.SelectedValue, ""))
            command.Parameters.AddWithValue("@USERID", UserId)
            command.ExecuteNonQuery()
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Checks run in order, and only the first failing field gets a message and the focus.
        If txtCode.Text.Trim = "" Then
            MsgBox("Code is required", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        ElseIf txtName.Text.Trim = "" Then
            MsgBox("Name is required", MsgBoxStyle.Exclamation)
            txtName.Focus()
        ElseIf Not updateMode AndAlso recordexist(txtCode.Text.Trim.ToUpper, "SUPPLIER", "SPCODE") Then
            MsgBox("Supplier code already is used", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        Else
            Try
                If updateMode Then
                    ' CREATED_BY is written only by the insert, so an update leaves the creator
                    ' unchanged.
                    execute("update SUPPLIER set SPNAME = @NAME, CONTACT = @CONTACT, TERMS = @TERMS where SPCODE = @CODE")
                    MsgBox("Supplier updated", MsgBoxStyle.Information)
                Else
                    execute("insert into SUPPLIER (SPCODE, SPNAME, CONTACT, TERMS, CREATED_BY) values (@CODE, @NAME, @CONTACT, @TERMS, @USERID)")
                    MsgBox("Supplier saved", MsgBoxStyle.Information)
                    ' After an insert the form moves to update mode, so a second Save updates the
                    ' record instead of failing the duplicate check.
                    updateMode = True
                    txtCode.Enabled = False
                End If
                LoadList()
            Catch ex As Exception
                MsgBox("Error saving supplier. " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Delete does nothing unless a stored supplier is shown.
        If Not updateMode Then Return
        If MsgBox("Sure to delete?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                execute("delete from SUPPLIER where SPCODE = @CODE")
                MsgBox("Supplier deleted.", MsgBoxStyle.Information)
                ' The form is reset to new-entry mode before the list is reloaded, so the deleted
                ' code is no longer on screen.
                blank()
                LoadList()
            Catch ex As Exception
                MsgBox("Error deleting supplier. " & ex.Message, MsgBoxStyle.Critical)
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
        ' Clearing the flag and unlocking the code together return the form to new-entry mode.
        updateMode = False
        txtCode.Enabled = True
        txtCode.Text = ""
        txtName.Text = ""
        txtContact.Text = ""
        ' A bound list keeps a chosen item on the first reset; the second one clears it.
        cboTerms.SelectedIndex = -1
        cboTerms.SelectedIndex = -1
        txtCode.Focus()
    End Sub

End Class
