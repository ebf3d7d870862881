''' <summary>
''' Keeps the list of voucher cancel reasons, each a code and a description, through
''' VoucherCancelReasonDao. A click on the list reads the reason again by its code and shows it in
''' update mode with the code locked; New and a delete return to an empty entry with the code open.
''' updateMode decides whether Save inserts or updates and whether Delete acts. setUpdateMode is the
''' single place that switches the mode, the code lock and the clearing together, and every save or
''' delete reloads the list.
''' </summary>
Public Class frmVoucherCancelReason

    ''' <summary>
    ''' True while a stored reason is shown: Save then updates it and Delete removes it. False for a
    ''' new entry, which Save inserts.
    ''' </summary>
    Dim updateMode As Boolean
    Dim dao As New VoucherCancelReasonDao

    Private Sub frmVoucherCancelReason_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        LoadList()
    End Sub

    ''' <summary>
    ''' False starts a new entry (the menu opens the screen so); True keeps the reason shown for a
    ''' change or a delete.
    ''' </summary>
    Public Sub setUpdateMode(ByVal mode As Boolean)
        ' The code box is locked whenever the mode is True, so an update cannot change the key.
        ' False also clears both boxes and puts the focus on the code.
        updateMode = mode
        txtCode.Enabled = Not mode
        If Not mode Then
            txtCode.Text = ""
            txtName.Text = ""
            txtCode.Focus()
        End If
    End Sub

    Sub LoadList()
        Try
            Data.DataSource = dao.getAllCancelReason()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A click on a row of the list shows that reason for a change or a delete.
    ''' </summary>
    Private Sub Data_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Try
            ' The reason is read again by its code rather than taken from the grid cells. If no
            ' row comes back, for example because the reason was deleted meanwhile, the boxes and
            ' the mode stay as they were.
            Dim dt As DataTable = dao.getCancelReason(Data("CODE", e.RowIndex).Value.ToString)
            If dt.Rows.Count > 0 Then
                txtCode.Text = dt.Rows(0).Item("CODE").ToString
                txtName.Text = dt.Rows(0).Item("DESCRIPTION").ToString
                setUpdateMode(True)
            End If
        Catch ex As Exception
            MsgBox("Error loading cancel reason. " & ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Checks run in order: code, then description, then, for a new entry only, that the
        ' upper-cased code is not already in VOUCHER_CANCEL_REASON.CODE. An update skips the
        ' duplicate check because the code is locked.
        If txtCode.Text.Trim = "" Then
            MsgBox("Code is required", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        ElseIf txtName.Text.Trim = "" Then
            MsgBox("Description is required", MsgBoxStyle.Exclamation)
            txtName.Focus()
        ElseIf Not updateMode AndAlso recordexist(txtCode.Text.Trim.ToUpper, "VOUCHER_CANCEL_REASON", "CODE") Then
            MsgBox("Cancel reason code already is used", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        Else
            Try
                If updateMode Then
                    dao.updateCancelReason(txtCode.Text.Trim.ToUpper, txtName.Text.Trim.ToUpper)
                    MsgBox("Cancel reason updated", MsgBoxStyle.Information)
                Else
                    dao.saveCancelReason(txtCode.Text.Trim.ToUpper, txtName.Text.Trim.ToUpper)
                    MsgBox("Cancel reason saved", MsgBoxStyle.Information)
                    ' The new reason is now stored, so the screen switches to update mode; a
                    ' second Save updates it rather than inserting the code again.
                    setUpdateMode(True)
                End If
                LoadList()
            Catch ex As Exception
                MsgBox("Error saving cancel reason. " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Only a stored reason shown in update mode can be deleted; on a new entry the button does
        ' nothing.
        If Not updateMode Then Return
        If MsgBox("Sure to delete?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                dao.deleteCancelReason(txtCode.Text.Trim.ToUpper)
                MsgBox("Cancel reason deleted.", MsgBoxStyle.Information)
                ' Returning to a new entry clears and unlocks the boxes, so the deleted code is no
                ' longer shown as a stored record.
                setUpdateMode(False)
                LoadList()
            Catch ex As Exception
                MsgBox("Error deleting cancel reason. " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        setUpdateMode(False)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

End Class
