' Records a merchandise return against an invoice, with header text boxes plus a grid of product
' lines bound to ReturnDataTable, and stores one [returns] row per line through the returnadd
' stored procedure. The enabled state of txtInvoiceNo is the mode flag. When it is enabled, the
' invoice is new and must not already exist. When it is disabled, the invoice is an existing one
' whose unposted lines are replaced; save disables it after a commit and Button5 enables it again.
' The save, save-and-print and post buttons share the same header checks and call save followed by
' TotalCost, and the save buttons wrap their work between EntryLines.drop and EntryLines.keep on
' the grid. Printing and posting hand the uppercased, trimmed invoice to frmReturnPrint or
' frmReturnPost, while LoadUpdate fills the header through the shared conn, SQLCommand and
' DataReader, closing conn in Finally.
Partial Public Class frmReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the current row's total unit cost from whichever quantity is zero. Pieces are
    ''' multiplied by loose cost when case is 0, and cases by full-case cost when pcs is 0. Example:
    ''' case 0, pcs 12 and costLs 2.50 give 30. If both are 0, the second branch runs last and
    ''' writes 0. If both are nonzero, neither branch runs and totUcCell keeps its old value.
    ''' </summary>
    Public Sub DisplayTotCost()
        Try
            ' A null pCodeCell value throws on ToString and ends in the Catch rather than the
            ' early exit.
            If recordexist(pCodeCell.Value.ToString, "product", "pcode") = False Then Exit Sub

            ' yield total uc
            If caseCell.Value = 0 Then
                totUcCell.Value = pcsCell.Value * costLsCell.Value
            End If

            If pcsCell.Value = 0 Then
                totUcCell.Value = caseCell.Value * costFlCell.Value
            End If


        Catch ex As Exception
            ' Any error, including a non-numeric cell in the multiplications, is shown and
            ' swallowed, so nothing propagates to the caller.
            MsgBox("Error in  total cost. " & ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Save button. The checks stop at the first failure, so only one message shows: header fields
    ''' first, then posted state, then grid lines. Emptiness is tested on the raw Text without
    ''' trimming, so a box holding only spaces passes that test and is trimmed before its lookup.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        EntryLines.drop(ReturnDataGridView)
        ' AcceptChanges marks the table's rows Unchanged and drops rows marked Deleted, so save's
        ' loop over Rows does not touch deleted rows.
        ReturnDataTable.AcceptChanges()

        If txtInvoiceNo.Text = "" Then
            MsgBox("Invoice no is required.", MsgBoxStyle.Exclamation)

        ElseIf txtCustCode.Text = "" Then
            MsgBox("Customer code is Required.", MsgBoxStyle.Exclamation)

        ElseIf recordexist(txtCustCode.Text.ToString.ToUpper.Trim, "CUSTOMER", "Custcode") = False Then
            MsgBox("Costomer code not found.", MsgBoxStyle.Exclamation)

        ElseIf txtSMCode.Text = "" Then
            MsgBox("Agent Code is required.", MsgBoxStyle.Exclamation)

        ElseIf recordexist(txtSMCode.Text.ToString.ToUpper.Trim, "agent", "smcode") = False Then
            MsgBox("Agent code not found.", MsgBoxStyle.Exclamation)

        ElseIf txtDriverCode.Text = "" Then
            MsgBox("Driver code is required.", MsgBoxStyle.Exclamation)

        ElseIf recordexist(txtDriverCode.Text.ToString.ToUpper.Trim, "driver", "drivercode") = False Then
            MsgBox("Driver code not found.", MsgBoxStyle.Exclamation)

        ElseIf txtRSNo.Text = "" Then
            MsgBox("RS no is required.", MsgBoxStyle.Exclamation)

        ElseIf txtRMSNo.Text = "" Then
            MsgBox("Return Merchandise slip no. is required.", MsgBoxStyle.Exclamation)

        ElseIf InvoiceIsPosted() = True Then
            MsgBox("Unable to save, Invoice already posted.", MsgBoxStyle.Exclamation)

        ElseIf BlankPcode() = True Then
            MsgBox("Unable to save Blank row found", MsgBoxStyle.Exclamation)
            ReturnDataGridView.Focus()

        ElseIf InvalidPcode() = True Then
            MsgBox("Unable to save, invalid product code found", MsgBoxStyle.Exclamation)
            ReturnDataGridView.Focus()

        ElseIf ReturnDataGridView.RowCount = 0 Then
            MsgBox("Unable to save, no item found")

        Else
            If txtInvoiceNo.Enabled = True Then

                ' A new invoice number must not already be in [returns]; this lookup runs before,
                ' and outside, save's transaction.
                If recordexist(txtInvoiceNo.Text.ToString.ToUpper.Trim, "[returns]", "invoice") = True Then
                    MsgBox("unable to save invoice no already exist, data may be change since it was last read", MsgBoxStyle.Exclamation)
                Else
                    save()
                    ' TotalCost runs even if save rolled back, because save reports its own errors
                    ' and returns nothing.
                    TotalCost()
                End If


            ElseIf txtInvoiceNo.Enabled = False Then
                ' save's Delete removes only lines still marked posted = '0', and save then writes
                ' every grid row back with num renumbered from 1, in the same transaction.
                save()
                TotalCost()
            End If
        End If
        EntryLines.keep(ReturnDataGridView)
    End Sub

    Sub Delete(ByVal tran As SqlClient.SqlTransaction)
        ' Runs on save's connection and transaction, so the old lines stay if a new one fails.
        ' The invoice is uppercased and trimmed to match the form save stores it in. Posted
        ' lines for the same invoice are left alone.
        SQLCommand = New SqlClient.SqlCommand("delete from [returns] where invoice = @invoice and posted = '0'", conn, tran)
        SQLCommand.Parameters.AddWithValue("@invoice", txtInvoiceNo.Text.ToString.ToUpper.Trim)
        SQLCommand.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Writes one [returns] row per ReturnDataTable row inside a single transaction. Header values
    ''' repeat on every row, and line values come from the DataRow. num counts in table order, so
    ''' three rows get 1, 2 and 3. Numeric columns go through Val, so blank text becomes 0 and "12
    ''' pcs" becomes 12 instead of failing. Any exception rolls back every insert and the Delete,
    ''' leaving the invoice box unchanged. Success disables the box, switching the form to edit
    ''' mode.
    ''' </summary>
    Sub save()
        Dim i As Long

        Dim row As DataRow
        ' tran starts as Nothing so the Catch can tell whether BeginTransaction was reached before
        ' it calls Rollback.
        Dim tran As SqlClient.SqlTransaction = Nothing

        Try
            i = 0
            OpenConn()
            tran = conn.BeginTransaction
            ' A saved or loaded return (invoice box disabled) has its unposted lines replaced.
            If txtInvoiceNo.Enabled = False Then Delete(tran)
            For Each row In ReturnDataTable.Rows
                i = i + 1
                ' A new command is built per row, so parameters from the previous row are not
                ' carried over.
                SQLCommand = New SqlClient.SqlCommand("returnadd", conn, tran)
                SQLCommand.CommandType = CommandType.StoredProcedure
                SQLCommand.Parameters.AddWithValue("@invoice", txtInvoiceNo.Text.ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@num", i)
                ' @invdate is the text box string, not a date value, so the "MM/dd/yyyy" text set
                ' by blankhead or LoadUpdate is what the procedure receives.
                SQLCommand.Parameters.AddWithValue("@invdate", txtINVdate.Text.ToString)
                SQLCommand.Parameters.AddWithValue("@returndate", date1.Value)
                SQLCommand.Parameters.AddWithValue("@custcode", txtCustCode.Text.ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@custname", txtCustName.Text.ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@receiveby", txtRby.Text.ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@smcode", txtSMCode.Text.ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@rsno", txtRSNo.Text.ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@rsdate", rsDate.Value)
                SQLCommand.Parameters.AddWithValue("@drivercode", txtDriverCode.Text.ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@helper", txtHelper.Text.ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@rmsno", txtRMSNo.Text.ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@rmsdate", rmsDate.Value)
                SQLCommand.Parameters.AddWithValue("@DOCNO", txtDocNo.Text.ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@case", Val(row.Item("case")))  'insert data grid view
                SQLCommand.Parameters.AddWithValue("@pcs", Val(row.Item("pcs"))) 'insert datagrid view
                SQLCommand.Parameters.AddWithValue("@pcode", row.Item("pcode").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@pname", row.Item("pname").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@type", row.Item("type").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@UNIT_PRICE", Val(row.Item("unit_price")))
                SQLCommand.Parameters.AddWithValue("@TOT_PRICE", Val(row.Item("tot_price")))
                SQLCommand.Parameters.AddWithValue("@unit_use", row.Item("unit_use").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@cost_use", Val(row.Item("cost_use")))
                SQLCommand.Parameters.AddWithValue("@qtycase", Val(row.Item("qtycase")))
                SQLCommand.Parameters.AddWithValue("@m_fl", row.Item("m_fl").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@cost_fl", Val(row.Item("cost_fl")))
                SQLCommand.Parameters.AddWithValue("@qtyloose", Val(row.Item("qtyloose")))
                SQLCommand.Parameters.AddWithValue("@m_ls", row.Item("m_ls").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@cost_ls", Val(row.Item("cost_ls")))
                SQLCommand.Parameters.AddWithValue("@sm1", Val(row.Item("sm1")))
                SQLCommand.Parameters.AddWithValue("@scheme1", Val(row.Item("scheme1")))
                SQLCommand.Parameters.AddWithValue("@lsch1", Val(row.Item("lsch1")))
                SQLCommand.Parameters.AddWithValue("@sm2", Val(row.Item("sm2")))
                SQLCommand.Parameters.AddWithValue("@scheme2", Val(row.Item("scheme2")))
                SQLCommand.Parameters.AddWithValue("@lsch2", Val(row.Item("lsch2")))
                SQLCommand.Parameters.AddWithValue("@sm3", Val(row.Item("sm3")))
                SQLCommand.Parameters.AddWithValue("@scheme3", Val(row.Item("scheme3")))
                SQLCommand.Parameters.AddWithValue("@lsch3", Val(row.Item("lsch3")))
                SQLCommand.Parameters.AddWithValue("@sm4", Val(row.Item("sm4")))
                SQLCommand.Parameters.AddWithValue("@scheme4", Val(row.Item("scheme4")))
                SQLCommand.Parameters.AddWithValue("@lsch4", Val(row.Item("lsch4")))
                SQLCommand.Parameters.AddWithValue("@umuse", row.Item("umuse").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@tot_uc", Val(row.Item("tot_uc")))
                SQLCommand.Parameters.AddWithValue("@remark", row.Item("remark").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@CMDISC", Val(row.Item("CMDISC")))
                SQLCommand.Parameters.AddWithValue("@USED_PRICE", Val(row.Item("USED_PRICE")))
                SQLCommand.Parameters.AddWithValue("@PS_USE", Val(row.Item("ps_use")))

                ' A new invoice stamps the current user and time as creator. An existing invoice
                ' resends the creator fields shown on the form, so a resave keeps them. CDate
                ' throws if txtcdate does not parse, which rolls the whole save back.
                If txtInvoiceNo.Enabled = True Then
                    SQLCommand.Parameters.AddWithValue("@cuserid", UserId.ToString.ToUpper.Trim)
                    SQLCommand.Parameters.AddWithValue("@cusername", UserName.ToString.ToUpper.Trim)
                    SQLCommand.Parameters.AddWithValue("@cdate", Date.Now)
                ElseIf txtInvoiceNo.Enabled = False Then
                    SQLCommand.Parameters.AddWithValue("@cuserid", txtCuserId.Text.ToString.ToUpper.Trim)
                    SQLCommand.Parameters.AddWithValue("@cusername", txtCuserName.Text.ToString.ToUpper.Trim)
                    SQLCommand.Parameters.AddWithValue("@cdate", CDate(txtcdate.Text))
                End If

                ' Every line is written as posted "0" with empty posting fields, while pdate still
                ' receives the current time.
                SQLCommand.Parameters.AddWithValue("@posted", "0")
                SQLCommand.Parameters.AddWithValue("@pdate", Date.Now)
                SQLCommand.Parameters.AddWithValue("@puserid", "")
                SQLCommand.Parameters.AddWithValue("@pusername", "")
                SQLCommand.Parameters.AddWithValue("@checkby", "")
                SQLCommand.Parameters.AddWithValue("@approveby", "")
                SQLCommand.Parameters.AddWithValue("@hremark", "")
                SQLCommand.Parameters.AddWithValue("@INVTSTATUS", "0")
                SQLCommand.Parameters.AddWithValue("@LOTNO", row.Item("LOTNO").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@DATEEXPIRE", row.Item("DATEEXPIRE").ToString.ToUpper.Trim)
                SQLCommand.ExecuteNonQuery()
            Next row
            ' Commit happens only after every row inserted, so the success message and mode switch
            ' never follow a partial write.
            tran.Commit()
            MsgBox("Record Save")
            txtInvoiceNo.Enabled = False
        Catch ex As Exception
            If tran IsNot Nothing Then tran.Rollback()
            MsgBox(ex.Message.ToString)
        Finally
            ' The connection is closed whether the transaction committed or rolled back.
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Print button. It checks only that the invoice exists in [returns] and does not save first.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        If txtInvoiceNo.Text = "" Then
            MsgBox("Invoice is required", MsgBoxStyle.Exclamation)
        ElseIf recordexist(txtInvoiceNo.Text.ToString.ToUpper.Trim, "[returns]", "invoice") = False Then
            MsgBox("No record found to print, save first or data may be change since it was last read", MsgBoxStyle.Exclamation)
        Else
            With frmReturnPrint
                .Visible = True
                .BringToFront()
                .Print(txtInvoiceNo.Text.ToString.ToUpper.Trim)
            End With
        End If

    End Sub

    ''' <summary>
    ''' Save-and-print button. It uses the same header and posted checks as Button1, but without the
    ''' blank code, invalid code and empty grid checks. It then saves, totals and prints.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        EntryLines.drop(ReturnDataGridView)
        ReturnDataTable.AcceptChanges()
        If txtInvoiceNo.Text = "" Then
            MsgBox("Invoice no is required", MsgBoxStyle.Exclamation)
        ElseIf txtCustCode.Text = "" Then
            MsgBox("Customer code is Required", MsgBoxStyle.Exclamation)
        ElseIf recordexist(txtCustCode.Text.ToString.ToUpper.Trim, "CUSTOMER", "Custcode") = False Then
            MsgBox("Costomer code not found, Data may be change since it wad last read", MsgBoxStyle.Exclamation)
        ElseIf txtSMCode.Text = "" Then
            MsgBox("Agent Code is required", MsgBoxStyle.Exclamation)
        ElseIf recordexist(txtSMCode.Text.ToString.ToUpper.Trim, "agent", "smcode") = False Then
            MsgBox("Agent code not found, data may be change since is was last read", MsgBoxStyle.Exclamation)
        ElseIf txtDriverCode.Text = "" Then
            MsgBox("Driver code is required", MsgBoxStyle.Exclamation)
        ElseIf recordexist(txtDriverCode.Text.ToString.ToUpper.Trim, "driver", "drivercode") = False Then
            MsgBox("Driver code not found, data may be change sinse it was last read", MsgBoxStyle.Exclamation)
        ElseIf txtRSNo.Text = "" Then
            MsgBox("RS no is required", MsgBoxStyle.Exclamation)
        ElseIf txtRMSNo.Text = "" Then
            MsgBox("Return Merchandise slip no. is required", MsgBoxStyle.Exclamation)
        ElseIf InvoiceIsPosted() = True Then
            MsgBox("Unable to save, Invoice already posted. Data maybe change since it was last read", MsgBoxStyle.Exclamation)
        Else
            If txtInvoiceNo.Enabled = True Then
                If recordexist(txtInvoiceNo.Text.ToString.ToUpper.Trim, "[returns]", "invoice") = True Then
                    MsgBox("unable to save invoice no already exist, data may be change since it was last read", MsgBoxStyle.Exclamation)
                Else
                    save()
                    TotalCost()
                    If txtInvoiceNo.Text = "" Then
                        MsgBox("Invoice is required", MsgBoxStyle.Exclamation)
                    ElseIf recordexist(txtInvoiceNo.Text.ToString.ToUpper.Trim, "[returns]", "invoice") = False Then
                        MsgBox("No record found to print, save first or data may be change since it was last read", MsgBoxStyle.Exclamation)
                    Else
                        With frmReturnPrint
                            .Visible = True
                            .BringToFront()
                            .Print(txtInvoiceNo.Text.ToString.ToUpper.Trim)
                        End With
                    End If
                End If
            ElseIf txtInvoiceNo.Enabled = False Then
                save()
                TotalCost()
                If txtInvoiceNo.Text = "" Then
                    MsgBox("Invoice is required", MsgBoxStyle.Exclamation)
                ElseIf recordexist(txtInvoiceNo.Text.ToString.ToUpper.Trim, "[returns]", "invoice") = False Then
                    MsgBox("No record found to print, save first or data may be change since it was last read", MsgBoxStyle.Exclamation)
                Else
                    With frmReturnPrint
                        .Visible = True
                        .BringToFront()
                        .Print(txtInvoiceNo.Text.ToString.ToUpper.Trim)
                    End With
                End If
            End If
        End If
        EntryLines.keep(ReturnDataGridView)
    End Sub

    ''' <summary>
    ''' Opens frmRuturnView with its search box focused.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        With frmRuturnView
            .Visible = True
            .BringToFront()
            .txtFind.Focus()
        End With
    End Sub

    ''' <summary>
    ''' New button. Clearing and enabling the invoice box puts the form back in new-invoice mode
    ''' before the lines and header are reset. Any exception here is ignored without a message.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            txtInvoiceNo.Text = ""
            txtInvoiceNo.Enabled = True
            LoadItem()
            blankhead()
            txtInvoiceNo.Focus()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets every header field: the three date pickers and the invoice date text to today, status
    ''' to "OPEN", the creator fields to the current user, and the amount to blank.
    ''' </summary>
    Sub blankhead()

        txtInvoiceNo.Text = ""
        txtCustCode.Text = ""
        txtCustName.Text = ""
        txtCP.Text = ""
        txtAddress.Text = ""
        txtSMCode.Text = ""
        txtSMName.Text = ""
        txtRby.Text = ""
        txtRSNo.Text = ""
        rsDate.Value = Date.Now
        txtINVdate.Text = Format(Date.Now, "MM/dd/yyyy")
        date1.Value = Date.Now
        txtDriverCode.Text = ""
        txtDriverName.Text = ""
        txtHelper.Text = ""
        txtRMSNo.Text = ""
        rmsDate.Value = Date.Now
        txtDocNo.Text = ""
        txtStatus.Text = "OPEN"
        ' Date.Now becomes text through implicit conversion in the current culture, and save
        ' parses it back with CDate in edit mode.
        txtcdate.Text = Date.Now
        txtCuserId.Text = UserId.ToString.ToUpper.Trim
        txtCuserName.Text = UserName.ToString.ToUpper.Trim
        txtAmount.Text = ""

    End Sub
    ''' <summary>
    ''' Loads the header for the typed invoice through selectreturnhead. Each row read overwrites
    ''' every field, so if several rows come back the last one wins. With no rows the fields keep
    ''' their values. Neither the grid nor txtInvoiceNo.Enabled is changed here.
    ''' </summary>
    Public Sub LoadUpdate()
        Try
            OpenConn()
            SQLCommand = New SqlClient.SqlCommand("selectreturnhead", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@invoice", txtInvoiceNo.Text.ToString.ToUpper.Trim)
            DataReader = SQLCommand.ExecuteReader
            If DataReader.HasRows Then
                While DataReader.Read
                    txtInvoiceNo.Text = DataReader.Item("invoice").ToString.ToUpper.Trim
                    txtCustCode.Text = DataReader.Item("custcode").ToString.ToUpper.Trim
                    txtCustName.Text = DataReader.Item("custname").ToString.ToUpper.Trim
                    ' City and province are joined with a comma and two spaces, so two empty
                    ' columns show ",  ".
                    txtCP.Text = DataReader.Item("city").ToString.ToUpper.Trim & ",  " & DataReader.Item("province").ToString.ToUpper.Trim
                    txtAddress.Text = DataReader.Item("address1").ToString.ToUpper.Trim & ",  " & DataReader.Item("address2").ToString.ToUpper.Trim
                    txtSMCode.Text = DataReader.Item("smcode").ToString.ToUpper.Trim
                    txtSMName.Text = DataReader.Item("smname").ToString.ToUpper.Trim
                    txtRby.Text = DataReader.Item("receiveby").ToString.ToUpper.Trim
                    txtRSNo.Text = DataReader.Item("rsno").ToString.ToUpper.Trim
                    ' The date pickers take the column as a string converted implicitly to Date. A
                    ' null column yields "", which fails conversion and jumps to the Catch,
                    ' leaving the fields after it unset.
                    rsDate.Value = DataReader.Item("rsdate").ToString
                    txtINVdate.Text = Format(DataReader.Item("invdate"), "MM/dd/yyyy")
                    date1.Value = DataReader.Item("returndate").ToString.ToUpper.Trim
                    txtDriverCode.Text = DataReader.Item("drivercode").ToString.ToUpper.Trim
                    txtDriverName.Text = DataReader.Item("drivername").ToString.ToUpper.Trim
                    txtHelper.Text = DataReader.Item("helper").ToString.ToUpper.Trim
                    txtRMSNo.Text = DataReader.Item("rmsno").ToString.ToUpper.Trim
                    rmsDate.Value = DataReader.Item("rmsdate").ToString
                    txtDocNo.Text = DataReader.Item("docno").ToString.ToUpper.Trim
                    txtStatus.Text = "OPEN"
                    txtcdate.Text = DataReader.Item("cdate").ToString
                    txtCuserId.Text = DataReader.Item("cuserid").ToString.ToUpper.Trim
                    txtCuserName.Text = DataReader.Item("cusername").ToString.ToUpper.Trim
                    ' txtno2 mirrors the invoice number as read from the database.
                    txtno2.Text = DataReader.Item("invoice").ToString.ToUpper.Trim
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sums tot_price over every table row into TOT_cost, declared outside this method, and shows
    ''' it with separators and two decimals. Example: rows of 1234.5 and 10 display as "1,244.50".
    ''' Val turns blank prices into 0.
    ''' </summary>
    Sub TotalCost()
        Dim row As DataRow
        Try
            ' The reset is needed because TOT_cost outlives each call, and without it totals would
            ' accumulate across saves.
            TOT_cost = 0
            For Each row In ReturnDataTable.Rows
                TOT_cost = TOT_cost + Val(row.Item("tot_price"))
            Next row
            txtAmount.Text = Format(TOT_cost, "#,##0.00")

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Post button. It requires a saved, unposted invoice, passes the invoice number into
    ''' frmReturnPost and then calls its load, total and print steps in that order before focusing
    ''' its number box.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        If txtInvoiceNo.Text = "" Then
            MsgBox("Invoice is required", MsgBoxStyle.Exclamation)

        ElseIf recordexist(txtInvoiceNo.Text.ToString.ToUpper.Trim, "[returns]", "invoice") = False Then
            MsgBox("invoice does not exist, Please save the record first", MsgBoxStyle.Exclamation)

        ElseIf InvoiceIsPosted() = True Then
            MsgBox("Invoice Already posted, data maybe change since it was last read", MsgBoxStyle.Exclamation)
        Else
            With frmReturnPost
                .Visible = True
                .BringToFront()
                .txtNO.Text = txtInvoiceNo.Text.ToString.ToUpper.Trim
                .LoadInvoice()
                .loadITem()
                .TotalCost()
                .Print(txtInvoiceNo.Text.ToString.ToUpper.Trim)
                .txtNO.Focus()
            End With
        End If

    End Sub
End Class
