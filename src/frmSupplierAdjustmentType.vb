''' <summary>
''' Maintains supplier adjustment types: a code, a description and a category chosen from the
''' categories that SupplierAdjustmentTypeDao returns. A click on a grid row reads that type again
''' by code through the DAO, shows it, switches on updateMode and locks the code box. Save checks
''' the fields and then inserts or updates through the same DAO, and Delete removes the shown code.
''' blank returns to new-entry mode, and updateMode and the code box's lock always change together.
''' Load binds the categories before calling blank, so the reset acts on the bound list, and then
''' fills the grid.
''' </summary>
Public Class frmSupplierAdjustmentType

    ''' <summary>
    ''' True while a stored adjustment type is shown: Save then updates it and Delete removes it. False
    ''' for a new entry, which Save inserts.
    ''' </summary>
    Dim updateMode As Boolean
    ''' <summary>
    ''' One DAO instance serves loading, reading, saving and deleting.
    ''' </summary>
    Dim dao As New SupplierAdjustmentTypeDao

    Private Sub frmSupplierAdjustmentType_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        Try
            cboCategory.DataSource = dao.getTypeCategories()
            cboCategory.DisplayMember = "CATEGORY"
            cboCategory.ValueMember = "CATEGORY"
        Catch ex As Exception
            MsgBox("Error loading categories. " & ex.Message)
        End Try
        ' Binding a data source selects the list's first category, so blank runs after the binding
        ' to start a new entry with none chosen.
        blank()
        LoadList()
    End Sub

    Sub LoadList()
        Try
            Data.DataSource = dao.getAdjustmentTypeAll()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A click on a row of the list shows that adjustment type for a change or a delete.
    ''' </summary>
    Private Sub Data_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Try
            ' The record is read again from the database by code instead of being copied from the
            ' grid cells. If no row comes back, the form and its mode stay as they were.
            Dim dt As DataTable = dao.getAdjustmentType(Data("CODE", e.RowIndex).Value.ToString)
            If dt.Rows.Count > 0 Then
                txtCode.Text = dt.Rows(0).Item("CODE").ToString
                txtName.Text = dt.Rows(0).Item("DESCRIPTION").ToString
                cboCategory.SelectedValue = dt.Rows(0).Item("CATEGORY").ToString
                updateMode = True
                ' The code is locked while a stored record is shown; New unlocks it.
                txtCode.Enabled = False
            End If
        Catch ex As Exception
            MsgBox("Error loading adjustment type. " & ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If txtCode.Text.Trim = "" Then
            MsgBox("Code is required", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        ElseIf txtName.Text.Trim = "" Then
            MsgBox("Description is required", MsgBoxStyle.Exclamation)
            txtName.Focus()
        ElseIf cboCategory.SelectedValue Is Nothing Then
            MsgBox("Category is required", MsgBoxStyle.Exclamation)
            cboCategory.Focus()
        ElseIf Not updateMode AndAlso recordexist(txtCode.Text.Trim.ToUpper, "SUPPLIER_ADJUSTMENTS_TYPE", "CODE") Then
            MsgBox("Adjustment type code already is used", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        Else
            Try
                If updateMode Then
                    ' The category goes to the DAO as the selected value itself, which is the
                    ' CATEGORY text because both the display and value members are CATEGORY.
                    dao.updateAdjustmentType(txtCode.Text.Trim.ToUpper, txtName.Text.Trim.ToUpper, cboCategory.SelectedValue)
                    MsgBox("Adjustment type updated", MsgBoxStyle.Information)
                Else
                    dao.saveAdjustmentType(txtCode.Text.Trim.ToUpper, txtName.Text.Trim.ToUpper, cboCategory.SelectedValue)
                    MsgBox("Adjustment type saved", MsgBoxStyle.Information)
                    ' After an insert the form switches to update mode, so a second Save updates
                    ' the record instead of tripping the duplicate check.
                    updateMode = True
                    txtCode.Enabled = False
                End If
                LoadList()
            Catch ex As Exception
                MsgBox("Error saving adjustment type. " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Delete is ignored unless a stored type is shown.
        If Not updateMode Then Return
        If MsgBox("Sure to delete?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                ' The code is upper-cased and trimmed the same way as when it was saved.
                dao.deleteAdjustmentType(txtCode.Text.Trim.ToUpper)
                MsgBox("Adjustment type deleted.", MsgBoxStyle.Information)
                ' The form is reset before the list is reloaded, so the deleted type is no longer
                ' on screen.
                blank()
                LoadList()
            Catch ex As Exception
                MsgBox("Error deleting adjustment type. " & ex.Message, MsgBoxStyle.Critical)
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
        ' A bound list keeps a chosen item on the first reset; the second one clears it.
        cboCategory.SelectedIndex = -1
        cboCategory.SelectedIndex = -1
        txtCode.Select()
    End Sub

End Class
