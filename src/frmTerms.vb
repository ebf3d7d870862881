''' <summary>
''' A Windows Forms MDI child that edits terms records (code, description, days) through a TermsDao
''' instance. The termsId field holds the ID of the loaded record, with -1 meaning none is loaded.
''' That value decides whether the save button inserts or updates, and whether delete does anything.
''' A record is loaded either by typing an existing code and pressing Enter or Down, or by another
''' form calling loadFromList with an ID. Both routes go through loadTerms, which fills the fields
''' and locks the code box, while blank returns the form to new-record state.
''' </summary>
Public Class frmTerms

    ''' <summary>
    ''' Set from the ID column in loadTerms and reset to -1 by blank.
    ''' </summary>
    Private termsId As Integer = -1
    Dim dao As New TermsDao

    Private Sub frmTerms_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Sub txtno_KeyDown(sender As Object, e As KeyEventArgs) Handles txtno.KeyDown
        If (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) Then
            If txtno.Text = "" Then
                txtno.Focus()
            ElseIf recordexist(txtno.Text.ToString.ToUpper.Trim, "TERMS", "CODE") = False Then
                txtDescription.Focus()
            Else
                Dim table As New DataTable
                table = dao.getTerms(txtno.Text.Trim)
                loadTerms(table)
                txtDescription.Focus()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            txtDays.Focus()
        End If
    End Sub

    Private Sub loadTerms(dt As DataTable)
        Try
            If dt.Rows.Count > 0 Then
                ' Values are assigned straight from the row, so a DBNull column throws and lands
                ' in the Catch below.
                Me.termsId = dt.Rows(0).Item("ID")
                txtno.Text = dt.Rows(0).Item("CODE")
                txtDescription.Text = dt.Rows(0).Item("DESCRIPTION")
                txtDays.Text = dt.Rows(0).Item("DAYS")
                ' Locking the code after a load keeps the code of an existing record fixed,
                ' because modify sends it back unchanged.
                txtno.Enabled = False
            Else
                ' An empty result clears the form, which also drops termsId back to -1.
                blank()
                txtno.Focus()
            End If
        Catch ex As Exception
            MsgBox("Error loading terms " & ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If String.IsNullOrEmpty(txtno.Text.Trim) Then
            MsgBox("Code is required", MsgBoxStyle.Exclamation)
            txtno.Focus()
        ElseIf String.IsNullOrEmpty(txtDescription.Text.Trim) Then
            MsgBox("Description is required", MsgBoxStyle.Exclamation)
            txtDescription.Focus()
        ElseIf String.IsNullOrEmpty(txtDays.Text.Trim) Then
            MsgBox("Number of days is required", MsgBoxStyle.Exclamation)
            txtDays.Focus()
        ElseIf IsNumeric(txtDays.Text.Trim) = False Then
            MsgBox("Number of days needs to be a number", MsgBoxStyle.Exclamation)
            txtDays.Focus()
        Else
            ' Only new records are checked for a duplicate code, since a loaded record's code box
            ' is disabled.
            If Me.termsId = -1 Then
                If recordexist(txtno.Text.ToString.ToUpper.Trim, "TERMS", "CODE") Then
                    MsgBox("Terms code already is used", MsgBoxStyle.Exclamation)
                Else
                    save()
                End If
            Else
                modify()
            End If
        End If
    End Sub

    Private Sub save()
        Try
            dao.saveTerms(txtno.Text.Trim.ToUpper, txtDescription.Text.Trim.ToUpper, txtDays.Text.Trim)
            MsgBox("Terms saved", MsgBoxStyle.Information)
            ' Reloading after the insert picks up the stored ID into termsId, so a second click
            ' updates instead of inserting again.
            Dim dt As DataTable = dao.getTerms(txtno.Text.Trim)
            loadTerms(dt)
        Catch ex As Exception
            MsgBox("Error saving terms. " & ex.Message)
        End Try
    End Sub

    Private Sub modify()
        Try
            ' termsId and the fields stay as they are afterwards, because nothing is reloaded.
            dao.updateTerms(Me.termsId, txtno.Text.Trim.ToUpper, txtDescription.Text.Trim.ToUpper, txtDays.Text.Trim)
            MsgBox("Terms updated", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Error updating terms. " & ex.Message)
        End Try
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        newTerms()
    End Sub

    Private Sub blank()
        Me.termsId = -1
        txtno.Enabled = True
        txtno.Text = ""
        txtDescription.Text = ""
        txtDays.Text = ""
        txtCreateUserID.Text = ""
        txtCreateUserName.Text = ""
        txtCreateDate.Text = ""
        txtUpdateuserID.Text = ""
        txtUpdateUserName.Text = ""
        txtUpdateDate.Text = ""
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' With nothing loaded there is no ID to delete.
        If termsId = -1 Then
            Return
        End If
        Try
            If MsgBox("Sure to delete?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' A False result leaves the form and termsId untouched, so the same record can be
                ' retried.
                If dao.deleteTerms(termsId) Then
                    MsgBox("Terms deleted.", MsgBoxStyle.Information)
                    blank()
                    txtno.Focus()
                Else
                    MsgBox("Error deleting Terms.", MsgBoxStyle.Exclamation)
                End If
            End If
        Catch ex As Exception
            MsgBox("Error deleting Terms. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Uses the default instance of frmTermsList, so repeated clicks show the same window.
        With frmTermsList
            .Visible = True
            .BringToFront()
        End With
    End Sub

    Public Sub loadFromList(id As Integer)
        Try
            ' Goes through loadTerms, so an ID with no row clears the form instead of failing.
            Dim dt As DataTable = dao.getTermsById(id)
            loadTerms(dt)
        Catch ex As Exception
            MsgBox("Error loading terms. " & ex.Message.ToString)
        End Try
    End Sub

    Public Sub newTerms()
        blank()
        txtno.Enabled = True
        txtno.Focus()
    End Sub

End Class
