' Handles entering, validating, saving, updating and deleting one product record on this form,
' with keyboard navigation and search dialogs for supplier and product codes. The enabled state of
' txtPCode acts as the mode flag: enabled means a new product is being entered and Button1 calls
' Save, disabled means an existing product is loaded and Button1 calls Update1. Blank re-enables
' it, while Save and the product-code key handler disable it after loading the record through
' LoadUpdate. Every database method opens the shared conn via OpenConn, reuses the shared
' SQLCommand, and closes conn in Finally, so only one command runs at a time. GetLock must run
' before Save or Update1 builds its parameters so that @lockna reflects the activate checkbox.
Imports System.Data.SqlClient
Partial Public Class frmProduct
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter or Down on the supplier code either opens the supplier search (empty or unknown code)
    ''' or loads the supplier and moves on to the product code; Up wraps focus back to the last
    ''' scheme field.
    ''' </summary>
    Private Sub txtSPCode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSPCode.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If txtSPCode.Text = "" Then
                txtSPname.Text = ""
                SearchSupplier()
            Else
                ' The code is upper-cased and trimmed before the check, so "abc " and "ABC" are
                ' treated as the same supplier.
                If recordexist(txtSPCode.Text.ToString.ToUpper.Trim, "supplier", "spcode") = False Then
                    txtSPname.Text = ""
                    SearchSupplier()
                Else
                    LoadSupplier()
                    txtPCode.Focus()
                    ' A suggested product code is only filled in while the supplier field is
                    ' enabled, and Button3 re-enables it when starting a new entry.
                    If txtSPCode.Enabled = True Then
                        LoadSuggestedPcode()
                    End If
                End If
            End If
        ElseIf e.KeyCode = Keys.Up Then
            txtLSCH4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the supplier search modally; "PRODUCT" in txtModule is set before ShowDialog so the
    ''' dialog can tell which screen called it. Any error is only shown, not rethrown.
    ''' </summary>
    Sub SearchSupplier()

        Try
            ' frmSupplierSearch is used through its default instance, so the values set here are
            ' in place when the dialog opens.
            With frmSupplierSearch
                .txtModule.Text = "PRODUCT"
                .ShowDialog()
            End With

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the typed supplier code and the name with the stored values, upper-cased and
    ''' trimmed; if the reader returns several rows, the last one read wins.
    ''' </summary>
    Public Sub LoadSupplier()
        Try
            OpenConn()
            SQLCommand = New SqlCommand("select * from Supplier where spcode = @spcode", conn)
            SQLCommand.Parameters.AddWithValue("@spcode", txtSPCode.Text.ToString.ToUpper.Trim)
            DR = SQLCommand.ExecuteReader
            If DR.HasRows = True Then
                While DR.Read
                    txtSPCode.Text = DR.Item("spcode").ToString.ToUpper.Trim
                    txtSPname.Text = DR.Item("spname").ToString.ToUpper.Trim
                End While
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' The connection is closed before the reader; both run whether or not the query
            ' succeeded.
            conn.Close()
            DR.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Suggests the next product code for the supplier by taking the highest existing pcode and
    ''' adding one to its numeric part. It expects codes shaped as a three-character prefix followed
    ''' by three digits.
    ''' </summary>
    Sub LoadSuggestedPcode()

        Dim k As String = ""
        Dim scc As Long = 0
        Dim temp As String = ""
        Dim PCODEGET As String = ""
        Try
            OpenConn()
            SQLCommand = New SqlCommand("SELECT  max(pcode) from product where spcode = @spcode", conn)
            SQLCommand.Parameters.AddWithValue("@spcode", txtSPCode.Text.ToString.ToUpper.Trim)
            Dim maxResult As Object = SQLCommand.ExecuteScalar
            ' A supplier with no products yet gets no suggestion, and txtPCode is left as it is.
            If maxResult Is Nothing OrElse IsDBNull(maxResult) Then Exit Sub
            PCODEGET = maxResult.ToString
            ' Characters 4 to 6 are read with Val, which takes only the leading digits; for a
            ' maximum of "ABC041", Val("041") is 41, giving 42.
            scc = Val(PCODEGET.Substring(3, 3)) + 1

            ' The number is left-padded with zeros back to three digits, so 42 becomes "042" and 7
            ' becomes "007".
            Select Case scc.ToString.Length
                Case 1
                    k = "00" & scc.ToString
                Case 2
                    k = "0" & scc.ToString
                Case 3
                    k = scc.ToString
            End Select

            ' The first three characters are kept as the prefix, so "ABC041" yields the suggestion
            ' "ABC042".
            temp = PCODEGET.Substring(0, 3).ToString.ToUpper.Trim
            txtPCode.Text = temp & k.ToString

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates the form in a fixed order and stops at the first failure, showing a message and
    ''' usually focusing the field at fault. It then saves or updates depending on whether txtPCode
    ''' is still enabled.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If txtSPCode.Text = "" Then
            MsgBox("Supplier Code is required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Supplier, unit-use, MFL and MLS codes are all checked with recordexist against their
        ' tables, so a blank unit field also fails unless the UNIT table holds an empty code.
        If recordexist(txtSPCode.Text.ToString.ToUpper.Trim, "supplier", "spcode") = False Then
            MsgBox("Invalid supplier code", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If txtPCode.Text = "" Then
            MsgBox("Product is required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If txtDescription.Text = "" Then
            MsgBox("Product description  is required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If recordexist(txtUnitUse.Text.ToString.ToUpper.Trim, "UNIT", "ucode") = False Then
            MsgBox("Unable to save invalid unituse", MsgBoxStyle.Exclamation)
            txtUnitUse.Focus()
            Exit Sub
        End If
        If recordexist(txtMFL.Text.ToString.ToUpper.Trim, "UNIT", "ucode") = False Then
            MsgBox("Unable to save invalid MFL", MsgBoxStyle.Exclamation)
            txtMFL.Focus()
            Exit Sub
        End If
        If recordexist(txtMLS.Text.ToString.ToUpper.Trim, "UNIT", "ucode") = False Then
            MsgBox("Unable to save invalid MLS", MsgBoxStyle.Exclamation)
            txtMLS.Focus()
            Exit Sub
        End If


        ' Only markups that parse as numbers are range-checked here, and exactly 100 is allowed.
        ' Text that does not parse passes this check, but CDbl then throws inside Save or Update1
        ' and the error is shown there, so nothing is written.
        Dim markup As Decimal
        ' The ElseIf chain reports only the first markup over 100; with SM1 = "120" and SM3 =
        ' "150", only markup 1 is reported and focused.
        If Decimal.TryParse(txtSM1.Text, markup) AndAlso markup > 100 Then
            MsgBox("Unable to save, markup 1 is too high", MsgBoxStyle.Exclamation)
            txtSM1.Focus()
            Exit Sub
        ElseIf Decimal.TryParse(txtSM2.Text, markup) AndAlso markup > 100 Then
            MsgBox("Unable to save, markup 2 is too high", MsgBoxStyle.Exclamation)
            txtSM2.Focus()
            Exit Sub

        ElseIf Decimal.TryParse(txtSM3.Text, markup) AndAlso markup > 100 Then
            MsgBox("Unable to save, markup 3 is too high", MsgBoxStyle.Exclamation)
            txtSM3.Focus()
            Exit Sub
        ElseIf Decimal.TryParse(txtSM4.Text, markup) AndAlso markup > 100 Then
            MsgBox("Unable to save, markup 4 is too high", MsgBoxStyle.Exclamation)
            txtSM4.Focus()
            Exit Sub
        End If

        ' In new-record mode an existing code is refused, so a save never overwrites a product. In
        ' update mode the row must still exist, so a product deleted since it was loaded is not
        ' recreated.
        If txtPCode.Enabled = True Then
            If recordexist(txtPCode.Text.ToString.ToUpper.Trim, "product", "pcode") = True Then
                MsgBox("Product code already used", MsgBoxStyle.Exclamation)
            Else
                Save()
            End If
        Else
            If recordexist(txtPCode.Text.ToString.ToUpper.Trim, "product", "pcode") = False Then
                MsgBox("Product code not found for updating, data maybe change since it was last read.", MsgBoxStyle.Exclamation)
            Else
                Update1()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts the product through the product_add stored procedure. On success it reloads the
    ''' record and switches the form into update mode.
    ''' </summary>
    Sub Save()

        Try
            ' Sets Lock from the activate checkbox before @lockna reads it below.
            GetLock()
            OpenConn()
            SQLCommand = New SqlCommand("product_add", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@spcode", txtSPCode.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@spname", txtSPname.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@pcode", txtPCode.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@pname", txtDescription.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@unit_use", txtUnitUse.Text.ToString.ToUpper.Trim)
            ' CDbl throws on empty or non-numeric text, which is why Blank resets txtBuffer to
            ' "0"; the first such failure skips ExecuteNonQuery and shows the conversion message.
            SQLCommand.Parameters.AddWithValue("@cost_use", CDbl(txtCostuse.Text))
            SQLCommand.Parameters.AddWithValue("@qtycase", CDbl(txtQTTCase.Text))
            SQLCommand.Parameters.AddWithValue("@m_fl", txtMFL.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@cost_fl", CDbl(txtCostFL.Text))
            SQLCommand.Parameters.AddWithValue("@qtyloose", CDbl(txtQTYLoose.Text))
            SQLCommand.Parameters.AddWithValue("@m_ls", txtMLS.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@cost_ls", CDbl(txtCostLoose.Text))
            SQLCommand.Parameters.AddWithValue("@sm1", CDbl(txtSM1.Text))
            SQLCommand.Parameters.AddWithValue("@scheme1", CDbl(txtScheme1.Text))
            SQLCommand.Parameters.AddWithValue("@lsch1", CDbl(txtLSCH1.Text))
            SQLCommand.Parameters.AddWithValue("@sm2", CDbl(txtSM2.Text))
            SQLCommand.Parameters.AddWithValue("@scheme2", CDbl(txtScheme2.Text))
            SQLCommand.Parameters.AddWithValue("@lsch2", CDbl(txtLSCH2.Text))
            SQLCommand.Parameters.AddWithValue("@sm3", CDbl(txtSM3.Text))
            SQLCommand.Parameters.AddWithValue("@scheme3", CDbl(txtScheme3.Text))
            SQLCommand.Parameters.AddWithValue("@lsch3", CDbl(txtLSCH3.Text))
            SQLCommand.Parameters.AddWithValue("@sm4", CDbl(txtSM4.Text))
            SQLCommand.Parameters.AddWithValue("@scheme4", CDbl(txtScheme4.Text))
            SQLCommand.Parameters.AddWithValue("@lsch4", CDbl(txtLSCH4.Text))
            SQLCommand.Parameters.AddWithValue("@ccode", txtCCode.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@bcode", txtBcode.Text.ToString.ToUpper.Trim)
            ' A new product is inserted with zero for the six @case to @bobalance values; Update1
            ' sends none of these.
            SQLCommand.Parameters.AddWithValue("@case", 0)
            SQLCommand.Parameters.AddWithValue("@pcs", 0)
            SQLCommand.Parameters.AddWithValue("@balance", 0)
            SQLCommand.Parameters.AddWithValue("@bocase", 0)
            SQLCommand.Parameters.AddWithValue("@bopcs", 0)
            SQLCommand.Parameters.AddWithValue("@bobalance", 0)
            SQLCommand.Parameters.AddWithValue("@lockna", Lock.ToString)
            SQLCommand.Parameters.AddWithValue("@UserID", UserId.ToString.ToUpper)
            SQLCommand.Parameters.AddWithValue("@UserName", UserName.ToString.ToUpper)
            SQLCommand.Parameters.AddWithValue("@BARCODE", txtBarcode.Text.Trim.ToUpper)
            SQLCommand.Parameters.AddWithValue("@SUPPLIER_PCODE", txtSupplierPcode.Text.Trim.ToUpper)
            SQLCommand.Parameters.AddWithValue("@SUPPLIER_PNAME", txtSupplierPname.Text.Trim.ToUpper)
            SQLCommand.Parameters.AddWithValue("@BUFFER_CASE", CDbl(txtBuffer.Text))
            SQLCommand.Parameters.AddWithValue("@BARCODE_PCS", txtBarcodePcs.Text.Trim.ToUpper)
            SQLCommand.ExecuteNonQuery()
            MsgBox("Record save")
            ' LoadUpdate refreshes the form from the stored row after the insert.
            LoadUpdate()
            ' Disabling txtPCode puts the form into update mode, so a second press of Button1
            ' updates the row instead of reporting a duplicate code.
            txtPCode.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates the product through product_update with the same fields as Save, except for the six
    ''' zeroed count values, and then reloads the form. txtPCode stays disabled, so the form remains
    ''' in update mode.
    ''' </summary>
    Sub Update1()

        Try
            GetLock()
            OpenConn()
            SQLCommand = New SqlCommand("product_update", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@spcode", txtSPCode.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@spname", txtSPname.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@pcode", txtPCode.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@pname", txtDescription.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@unit_use", txtUnitUse.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@cost_use", CDbl(txtCostuse.Text))
            SQLCommand.Parameters.AddWithValue("@m_fl", txtMFL.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@cost_fl", CDbl(txtCostFL.Text))
            SQLCommand.Parameters.AddWithValue("@qtycase", CDbl(txtQTTCase.Text))
            SQLCommand.Parameters.AddWithValue("@m_ls", txtMLS.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@cost_ls", CDbl(txtCostLoose.Text))
            SQLCommand.Parameters.AddWithValue("@qtyloose", CDbl(txtQTYLoose.Text))
            SQLCommand.Parameters.AddWithValue("@sm1", CDbl(txtSM1.Text))
            SQLCommand.Parameters.AddWithValue("@scheme1", CDbl(txtScheme1.Text))
            SQLCommand.Parameters.AddWithValue("@lsch1", CDbl(txtLSCH1.Text))
            SQLCommand.Parameters.AddWithValue("@sm2", CDbl(txtSM2.Text))
            SQLCommand.Parameters.AddWithValue("@scheme2", CDbl(txtScheme2.Text))
            SQLCommand.Parameters.AddWithValue("@lsch2", CDbl(txtLSCH2.Text))
            SQLCommand.Parameters.AddWithValue("@sm3", CDbl(txtSM3.Text))
            SQLCommand.Parameters.AddWithValue("@scheme3", CDbl(txtScheme3.Text))
            SQLCommand.Parameters.AddWithValue("@lsch3", CDbl(txtLSCH3.Text))
            SQLCommand.Parameters.AddWithValue("@sm4", CDbl(txtSM4.Text))
            SQLCommand.Parameters.AddWithValue("@scheme4", CDbl(txtScheme4.Text))
            SQLCommand.Parameters.AddWithValue("@lsch4", CDbl(txtLSCH4.Text))
            SQLCommand.Parameters.AddWithValue("@ccode", txtCCode.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@bcode", txtBcode.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@lockna", Lock.ToString)
            SQLCommand.Parameters.AddWithValue("@UserID", UserId.ToString.ToUpper)
            SQLCommand.Parameters.AddWithValue("@UserName", UserName.ToString.ToUpper)
            SQLCommand.Parameters.AddWithValue("@BARCODE", txtBarcode.Text.Trim.ToUpper)
            SQLCommand.Parameters.AddWithValue("@SUPPLIER_PCODE", txtSupplierPcode.Text.Trim.ToUpper)
            SQLCommand.Parameters.AddWithValue("@SUPPLIER_PNAME", txtSupplierPname.Text.Trim.ToUpper)
            SQLCommand.Parameters.AddWithValue("@BUFFER_CASE", CDbl(txtBuffer.Text))
            SQLCommand.Parameters.AddWithValue("@BARCODE_PCS", txtBarcodePcs.Text.Trim.ToUpper)
            SQLCommand.ExecuteNonQuery()
            MsgBox("Record updated")
            LoadUpdate()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub
    Private Sub GetLock()
        Try
            If cboActivate.Checked = True Then
                Lock = "1"
            Else
                Lock = "0"
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletion is refused while the code appears in stockledger, si_item or receiving; the same
    ''' message is shown for all three. Only after all three checks pass is the user asked to
    ''' confirm.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If txtPCode.Text = "" Then
            MsgBox("Product code is required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If recordexist(txtPCode.Text.ToString.ToUpper.Trim, "stockledger", "pcode") = True Then
            MsgBox("Unable to delete Pcode have entry in GL", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If recordexist(txtPCode.Text.ToString.ToUpper.Trim, "si_item", "pcode") = True Then
            MsgBox("Unable to delete Pcode have entry in GL", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If recordexist(txtPCode.Text.ToString.ToUpper.Trim, "receiving", "pcode") = True Then
            MsgBox("Unable to delete Pcode have entry in GL", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Cancel leaves the record untouched; only OK calls Delete.
        If MsgBox("Sure to delete Record?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Delete()
        End If
    End Sub
    ''' <summary>
    ''' Deletes by the upper-cased, trimmed product code. On success it clears the form, which also
    ''' puts it back into new-record mode.
    ''' </summary>
    Private Sub Delete()

        Try
            OpenConn()
            SQLCommand = New SqlCommand("delete from product where pcode = @pcode", conn)
            SQLCommand.Parameters.AddWithValue("@pcode", txtPCode.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()
            MsgBox("Record deleted")
            ' Blank is reached only after ExecuteNonQuery returns; on an error the form keeps its
            ' values.
            Blank()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Resets every field for a new entry and re-enables txtPCode, which puts Button1 back into
    ''' insert mode.
    ''' </summary>
    Public Sub Blank()
        txtSPCode.Text = ""
        txtSPname.Text = ""
        txtPCode.Text = ""
        txtPCode.Enabled = True
        txtDescription.Text = ""
        txtCCode.Text = ""
        txtBcode.Text = ""
        txtUnitUse.Text = ""
        txtCostuse.Text = ""
        txtQTTCase.Text = ""
        txtMFL.Text = ""
        txtCostFL.Text = ""
        txtMLS.Text = ""
        txtQTYLoose.Text = ""
        txtCostLoose.Text = ""
        txtSM1.Text = ""
        txtScheme1.Text = ""
        txtLSCH1.Text = ""
        txtSM2.Text = ""
        txtScheme2.Text = ""
        txtLSCH2.Text = ""
        txtSM3.Text = ""
        txtScheme3.Text = ""
        txtLSCH3.Text = ""
        txtSM4.Text = ""
        txtScheme4.Text = ""
        txtLSCH4.Text = ""
        cboActivate.Checked = False
        txtCreateDate.Text = ""
        txtCreateUserID.Text = ""
        txtCreateUserName.Text = ""
        txtUpdateDate.Text = ""
        txtUpdateuserID.Text = ""
        txtUpdateUserName.Text = ""
        ' Buffer is set to "0" rather than empty because Save and Update1 pass it through CDbl.
        txtBuffer.Text = "0"

        txtBarcode.Text = ""
        txtBarcodePcs.Text = ""
        txtSupplierPcode.Text = ""
        txtSupplierPname.Text = ""
        txtGood.Text = "0"
        txtBad.Text = "0"
    End Sub

    ''' <summary>
    ''' Starting a new entry also re-enables the supplier code, which lets the supplier key handler
    ''' suggest a product code again.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Blank()
        txtSPCode.Enabled = True
        txtSPCode.Focus()
    End Sub

    ''' <summary>
    ''' The product list, opened as the other search dialogs of this screen are.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' The module name is set and the find text cleared on the default instance before
        ' ShowDialog, so a filter left from an earlier opening is not reused.
        With frmProductSearch
            .txtModule.Text = "PRODUCT"
            .txtFind.Text = ""
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' The product list (PRODUCT_LIST) in the report window: of the supplier chosen on the Transfer
    ''' tab, as the export takes it, or ALL products when none is chosen.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Dim params As New Dictionary(Of String, Object)
        ' With rbSupplier checked and " abc " chosen, SPCODE becomes "ABC"; with no supplier text,
        ' or with rbSupplier unchecked, it is "ALL".
        params.Add("SPCODE", If(rbSupplier.Checked And cboSupplier.Text.Trim <> "", cboSupplier.Text.Trim.ToUpper, "ALL"))
        With Reports
            .Visible = True
            .BringToFront()
            .generateReport("PRODUCT_LIST", params)
        End With
    End Sub

    ''' <summary>
    ''' Enter or Down on a known product code loads it and locks the code into update mode. An
    ''' unknown code is kept as a new entry and focus simply moves on to the description.
    ''' </summary>
    Private Sub txtPCode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPCode.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If recordexist(txtPCode.Text.ToString.ToUpper.Trim, "PRODUCT", "PCODE") = True Then
                LoadUpdate()
                txtPCode.Enabled = False
                txtDescription.Focus()
            Else
                txtDescription.Focus()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            txtSPCode.Focus()
        End If
    End Sub

End Class
