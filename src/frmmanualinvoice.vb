''' <summary>
''' A form for correcting an existing invoice. Pressing Enter in txtno loads one row from
''' MANUAL_FLAT into the fields. Button1 checks the invoice, customer and agent codes through
''' recordexist, then rewrites header fields in si_head and ls_head. Button2 runs the same checks,
''' then rewrites the amount fields in acc_master_invoice. Button4 sends the separate txtInvoice
''' value to the ManulAdjustment_CancelInvoice stored procedure and shows its reply, while every
''' database method works through the shared OpenConn, conn, SQLCommand and DR and closes conn in
''' its Finally block.
''' </summary>
Public Class frmManualInvoice
    Private Sub frmManualInvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form opens as a child window inside frmMain.
        Me.MdiParent = frmMain
    End Sub

    ''' <summary>
    ''' Clears the key fields and sets the amount boxes to "0", so a later Val reads zero rather
    ''' than an empty string; the two date pickers and txtNet keep whatever was last loaded.
    ''' </summary>
    Sub blank()
        txtno.Text = ""
        txtSMcode.Text = ""
        txtCustcode.Text = ""
        txtTerms.Text = ""
        txtbal.Text = "0"

        txtDeduction.Text = "0"
        txtAdj.Text = "0"
        txtCash.Text = "0"
        txtCheck.Text = "0"
    End Sub

    Private Sub txtno_KeyDown(sender As Object, e As KeyEventArgs) Handles txtno.KeyDown

        ' Key code 13 is Enter; with an empty box focus stays put and no query runs.
        If e.KeyCode = 13 Then
            If txtno.Text = "" Then
                txtno.Focus()
            Else
                Loadinvoice()
            End If
        End If
    End Sub

    Private Sub Loadinvoice()
        Try
            OpenConn()
            SQLCommand = New SqlClient.SqlCommand("select * from MANUAL_FLAT where invoice = @invoice", conn)
            ' The number is trimmed and upper-cased before the lookup, so typing " abc1 " searches
            ' for "ABC1"; the same normalising is used on every invoice parameter below.
            SQLCommand.Parameters.AddWithValue("@invoice", txtno.Text.ToString.ToUpper.Trim)
            DR = SQLCommand.ExecuteReader
            If DR.HasRows Then

                ' If several rows share the invoice, each one overwrites the fields, so the last
                ' row read is what stays on screen.
                While DR.Read
                    txtno.Text = DR("invoice").ToString.ToUpper.Trim
                    txtSMcode.Text = DR("smcode").ToString.ToUpper.Trim
                    txtCustcode.Text = DR("custcode").ToString.ToUpper.Trim
                    txtTerms.Text = DR("term").ToString.ToUpper.Trim
                    ' The date columns are assigned straight to the pickers, so a null date raises
                    ' an exception that the Catch shows, and fields filled before that point keep
                    ' their new values.
                    dateInv.Value = DR("invdate")
                    dateDel.Value = DR("loaddate")
                    ' The numeric columns are converted implicitly to text for the boxes.
                    txtbal.Text = DR("balance")
                    txtAdj.Text = DR("adjustment")
                    txtDeduction.Text = DR("deduction")
                    txtCash.Text = DR("cashcollection")
                    txtCheck.Text = DR("checkcollection")
                    txtNet.Text = DR("netsale")
                End While

            Else
                ' No match clears the form, including the number that was typed.
                MsgBox("no record found", vbExclamation)
                blank()
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Cancel at the prompt does nothing. The checks run in order: empty invoice, invoice in
        ' si_head, customer, then agent, and the first failure stops. Invoice failures blank the
        ' form, while customer and agent failures keep the entries and put focus on the bad box.
        If MsgBox("Sure to update the record?", vbOKCancel) = MsgBoxResult.Ok Then
            If txtno.Text = "" Then
                MsgBox("Invoice is required", vbExclamation)
                blank()
            ElseIf recordexist(txtno.Text.ToString.ToUpper.Trim, "si_head", "invoice") = False Then
                MsgBox("invoice not found", vbExclamation)
                blank()
            ElseIf recordexist(txtCustcode.Text.ToString.ToUpper.Trim, "customer", "custcode") = False Then
                MsgBox("Invalid customer", vbExclamation)
                txtCustcode.Focus()
            ElseIf recordexist(txtSMcode.Text.ToString.ToUpper.Trim, "agent", "smcode") = False Then
                MsgBox("Agent not found", vbExclamation)
                txtSMcode.Focus()
            Else
                UpdateHead()
            End If
        End If
    End Sub

    Private Sub UpdateHead()
        '----Update sales head

        Try

            OpenConn()

            ' Each field is updated by its own statement on the same connection; if one throws,
            ' the statements already run stay applied and the rest are skipped.
            SQLCommand = New SqlClient.SqlCommand("update si_head set custcode = @value where invoice = @invoice", conn)
            SQLCommand.Parameters.AddWithValue("@value", txtCustcode.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@invoice", txtno.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()

            SQLCommand = New SqlClient.SqlCommand("update si_head set smcode = @value where invoice = @invoice", conn)
            SQLCommand.Parameters.AddWithValue("@value", txtSMcode.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@invoice", txtno.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()

            SQLCommand = New SqlClient.SqlCommand("update si_head set term = @value where invoice = @invoice", conn)
            SQLCommand.Parameters.AddWithValue("@value", txtTerms.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@invoice", txtno.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()


            SQLCommand = New SqlClient.SqlCommand("update si_head set invdate = @value where invoice = @invoice", conn)
            ' The date is sent without its time of day, so any time in the picker is dropped.
            SQLCommand.Parameters.AddWithValue("@value", dateInv.Value.Date)
            SQLCommand.Parameters.AddWithValue("@invoice", txtno.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()

            ' ls_head gets the same customer, agent, terms and invoice date, plus the load date
            ' from dateDel. Its terms column is named terms, not term. Only si_head was checked
            ' for the invoice, so a missing ls_head row just means zero rows change, with no
            ' message.
            SQLCommand = New SqlClient.SqlCommand("update ls_head set loaddate = @value where invoice = @invoice", conn)
            SQLCommand.Parameters.AddWithValue("@value", dateDel.Value.Date)
            SQLCommand.Parameters.AddWithValue("@invoice", txtno.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()

            SQLCommand = New SqlClient.SqlCommand("update ls_head set custcode = @value where invoice = @invoice", conn)
            SQLCommand.Parameters.AddWithValue("@value", txtCustcode.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@invoice", txtno.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()

            SQLCommand = New SqlClient.SqlCommand("update ls_head set smcode = @value where invoice = @invoice", conn)
            SQLCommand.Parameters.AddWithValue("@value", txtSMcode.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@invoice", txtno.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()

            SQLCommand = New SqlClient.SqlCommand("update ls_head set terms = @value where invoice = @invoice", conn)
            SQLCommand.Parameters.AddWithValue("@value", txtTerms.Text.ToString.ToUpper.Trim)
            SQLCommand.Parameters.AddWithValue("@invoice", txtno.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()

            SQLCommand = New SqlClient.SqlCommand("update ls_head set invdate = @value where invoice = @invoice", conn)
            SQLCommand.Parameters.AddWithValue("@value", dateInv.Value.Date)
            SQLCommand.Parameters.AddWithValue("@invoice", txtno.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()

            ' The connection is closed here and again in Finally; closing an already closed
            ' SqlConnection does not throw.
            conn.Close()
            MsgBox("Invoice Updated", vbExclamation)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same confirmation and validation chain as Button1, ending in the amount update instead.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If MsgBox("Sure to update invoice accounts?", vbOKCancel) = MsgBoxResult.Ok Then
            If txtno.Text = "" Then
                MsgBox("Invoice is required", vbExclamation)
                blank()
            ElseIf recordexist(txtno.Text.ToString.ToUpper.Trim, "si_head", "invoice") = False Then
                MsgBox("invoice not found", vbExclamation)
                blank()
            ElseIf recordexist(txtCustcode.Text.ToString.ToUpper.Trim, "customer", "custcode") = False Then
                MsgBox("Invalid customer", vbExclamation)
                txtCustcode.Focus()
            ElseIf recordexist(txtSMcode.Text.ToString.ToUpper.Trim, "agent", "smcode") = False Then
                MsgBox("Agent not found", vbExclamation)
                txtSMcode.Focus()
            Else
                UpdateAccount()
            End If
        End If
    End Sub

    Private Sub UpdateAccount()
        Try

            OpenConn()
            SQLCommand = New SqlClient.SqlCommand("update acc_master_invoice set balance = @value where invoice = @invoice", conn)
            ' Val reads only the leading numeric part of the text, so "1,250" becomes 1 and "abc"
            ' becomes 0; CStr turns the number back into text for the parameter. The net sale box
            ' is shown but never written back.
            SQLCommand.Parameters.AddWithValue("@value", CStr(Val(txtbal.Text)))
            SQLCommand.Parameters.AddWithValue("@invoice", txtno.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()
            SQLCommand = New SqlClient.SqlCommand("update acc_master_invoice set cashcollection = @value where invoice = @invoice", conn)
            SQLCommand.Parameters.AddWithValue("@value", CStr(Val(txtCash.Text)))
            SQLCommand.Parameters.AddWithValue("@invoice", txtno.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()
            SQLCommand = New SqlClient.SqlCommand("update acc_master_invoice set checkcollection = @value where invoice = @invoice", conn)
            SQLCommand.Parameters.AddWithValue("@value", CStr(Val(txtCheck.Text)))
            SQLCommand.Parameters.AddWithValue("@invoice", txtno.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()
            SQLCommand = New SqlClient.SqlCommand("update acc_master_invoice set adjustment = @value where invoice = @invoice", conn)
            SQLCommand.Parameters.AddWithValue("@value", CStr(Val(txtAdj.Text)))
            SQLCommand.Parameters.AddWithValue("@invoice", txtno.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()
            SQLCommand = New SqlClient.SqlCommand("update acc_master_invoice set deduction = @value where invoice = @invoice", conn)
            SQLCommand.Parameters.AddWithValue("@value", CStr(Val(txtDeduction.Text)))
            SQLCommand.Parameters.AddWithValue("@invoice", txtno.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()
            conn.Close()
            MsgBox("Invoice Updated", vbExclamation)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Closes only this child form.
        Me.Close()
    End Sub

    Private Sub ManualUpdate()
        Try
            OpenConn()
            ' The procedure is called with @ID fixed at 1. It is expected to return rows with id
            ' and TEXTID columns, where an id of "ERROR" marks a rejection and TEXTID carries its
            ' message.
            SQLCommand = New SqlClient.SqlCommand("ManulAdjustment_CancelInvoice ", conn)
            With SQLCommand
                .CommandType = CommandType.StoredProcedure
                .Parameters.AddWithValue("@ID", 1)
                .Parameters.AddWithValue("@Invoice", txtInvoice.Text.ToString.ToUpper.Trim)

            End With
            DR = SQLCommand.ExecuteReader
            If DR.HasRows Then
                While DR.Read
                    ' Every returned row gives its own message box, and in both outcomes
                    ' txtInvoice is cleared for the next entry.
                    If CStr(DR("id")).ToUpper.Trim = "ERROR" Then
                        MsgBox(CStr(DR("TEXTID")), vbExclamation)
                        txtInvoice.Text = ""
                        txtInvoice.Focus()
                    Else
                        MsgBox("Cancel invoice sucess")
                        txtInvoice.Text = ""
                        txtInvoice.Focus()
                    End If
                End While
            Else
                ' An empty result set is reported as an error, because the procedure is relied on
                ' to always answer with at least one row.
                MsgBox("Error: Query do not return anything", vbExclamation)
            End If
        Catch ex As Exception
            MsgBox("Error in Manual update. " + ex.Message.ToString)
        Finally
            ' The reader is closed before the connection that it reads from.
            DR.Close()
            conn.Close()
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The cancel action reads txtInvoice, not txtno, so the invoice loaded above is not the
        ' one that gets cancelled. A value made only of spaces is rejected here.
        If String.IsNullOrEmpty(txtInvoice.Text.Trim()) Then
            MsgBox("Invoice number is required", vbExclamation)
            Exit Sub
        End If

        ManualUpdate()
    End Sub
End Class
