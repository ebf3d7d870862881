Public Class frmDiscount

    ''' <summary>
    ''' True while a stored discount type is shown: Save then updates it and Delete removes it. False
    ''' for a new entry, which Save inserts.
    ''' </summary>
    Dim updateMode As Boolean
    Dim dao As New DiscountDao

    Private Sub frmDiscount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        blank()
        LoadList()
    End Sub

    Sub LoadList()
        Try
            Data.DataSource = dao.getAllDiscount()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A click on a row of the list shows that discount type for a change or a delete.
    ''' </summary>
    Private Sub Data_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Try
            Dim dt As DataTable = dao.getDiscount(Data("CODE", e.RowIndex).Value.ToString)
            If dt.Rows.Count > 0 Then
                txtCode.Text = dt.Rows(0).Item("CODE").ToString
                txtName.Text = dt.Rows(0).Item("DESCRIPTION").ToString
                txtRate.Text = dt.Rows(0).Item("DEFAULT_RATE").ToString
                txtAmount.Text = dt.Rows(0).Item("DEFAULT_AMOUNT").ToString
                updateMode = True
                ' The code is locked while a stored record is shown; New unlocks it.
                txtCode.Enabled = False
            End If
        Catch ex As Exception
            MsgBox("Error loading discount. " & ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If txtCode.Text.Trim = "" Then
            MsgBox("Code is required", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        ElseIf txtName.Text.Trim = "" Then
            MsgBox("Description is required", MsgBoxStyle.Exclamation)
            txtName.Focus()
        ElseIf Not IsNumeric(txtRate.Text.Trim) Then
            MsgBox("Default rate needs to be a number", MsgBoxStyle.Exclamation)
            txtRate.Focus()
        ElseIf Not IsNumeric(txtAmount.Text.Trim) Then
            MsgBox("Default amount needs to be a number", MsgBoxStyle.Exclamation)
            txtAmount.Focus()
        ElseIf Not updateMode AndAlso recordexist(txtCode.Text.Trim.ToUpper, "DISCOUNT", "CODE") Then
            MsgBox("Discount code already is used", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        Else
            Try
                If updateMode Then
                    dao.updateDiscount(txtCode.Text.Trim.ToUpper, txtName.Text.Trim.ToUpper, Val(txtRate.Text), Val(txtAmount.Text))
                    MsgBox("Discount updated", MsgBoxStyle.Information)
                Else
                    dao.saveDiscount(txtCode.Text.Trim.ToUpper, txtName.Text.Trim.ToUpper, Val(txtRate.Text), Val(txtAmount.Text))
                    MsgBox("Discount saved", MsgBoxStyle.Information)
                    updateMode = True
                    txtCode.Enabled = False
                End If
                LoadList()
            Catch ex As Exception
                MsgBox("Error saving discount. " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Not updateMode Then Return
        If MsgBox("Sure to delete?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                dao.deleteDiscount(txtCode.Text.Trim.ToUpper)
                MsgBox("Discount deleted.", MsgBoxStyle.Information)
                blank()
                LoadList()
            Catch ex As Exception
                MsgBox("Error deleting discount. " & ex.Message, MsgBoxStyle.Critical)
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
        updateMode = False
        txtCode.Enabled = True
        txtCode.Text = ""
        txtName.Text = ""
        txtRate.Text = "0"
        txtAmount.Text = "0"
        txtCode.Select()
    End Sub

End Class
