' Saves a sales invoice from the form to the database and resets the form for a new one. SaveHead
' writes the header row through a stored procedure and picks insert or update by whether the
' invoice number box is still editable. It then calls SaveItem, which replaces all item rows for
' that invoice inside one transaction. Both methods share the form's connection.conn and the
' SQLCommand field, and each closes the connection in its Finally block. The Button5 handler
' clears the header through BlanckHead and re-enables the invoice number box, so the next SaveHead
' call takes the insert path.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class frmOrder
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes the invoice header and then its items. txtInvoiceNo.Enabled is the
    ''' new-versus-existing flag: True means insert through si_headadd, and False means update
    ''' through si_headupdate. After either succeeds the box is disabled, so saving the same invoice
    ''' again becomes an update. Every failure, including a missing term selection, is caught and
    ''' shown in a message box.
    ''' </summary>
    Public Sub SaveHead()
        ' GetDC() and Total() run first. ValDC, TotalPrice, TotalDisc and TotalNet are read only
        ' after them, so the header carries whatever values those calls leave.
        GetDC()
        Try
            Call Total()
            Call connection.OpenConn()
            If txtInvoiceNo.Enabled = True Then
                ' The invoice number is uppercased and trimmed here and in every parameter, so '
                ' si001 ' and 'SI001' count as the same invoice. An existing number stops the
                ' insert with a message and nothing is written.
                If recordexist(txtInvoiceNo.Text.ToString.ToUpper.Trim, "SI_HEAD", "invoice") = True Then
                    MsgBox("Invalid invoice, Invoice already exist", MsgBoxStyle.Critical)
                Else
                    Call connection.OpenConn()
                    SQLCommand = New SqlCommand("si_headadd", connection.conn)
                    SQLCommand.CommandType = CommandType.StoredProcedure
                    SQLCommand.Parameters.AddWithValue("@invoice", txtInvoiceNo.Text.ToString.ToUpper.Trim)
                    SQLCommand.Parameters.AddWithValue("@smcode", txtSMCode.Text.ToString.ToUpper.Trim)
                    SQLCommand.Parameters.AddWithValue("@invdate", txtInvDate.Text.ToString.Trim)
                    SQLCommand.Parameters.AddWithValue("@custcode", txtCustCode.Text.ToString.ToUpper.Trim)
                    Dim termRow As DataRowView
                    ' SelectedItem is cast to a DataRowView, so cboTerm must be bound to rows with
                    ' CODE and DAYS columns. With no selection termRow is Nothing and the next
                    ' line throws, which the outer Catch reports.
                    termRow = cboTerm.SelectedItem
                    Dim term As String
                    Dim days As Integer
                    term = termRow.Item("CODE").ToString
                    ' DAYS goes through ToString and an implicit conversion to Integer. A value
                    ' such as '30' becomes 30, while non-numeric text raises an exception before
                    ' any command is executed.
                    days = termRow.Item("DAYS").ToString
                    SQLCommand.Parameters.AddWithValue("@term", term)
                    SQLCommand.Parameters.AddWithValue("@days", days)
                    SQLCommand.Parameters.AddWithValue("@dc", ValDC)
                    SQLCommand.Parameters.AddWithValue("@ps", Me.txtPS.Value)
                    ' Total cost is sent as 0 on both insert and update.
                    SQLCommand.Parameters.AddWithValue("@totcost", 0)
                    ' Val reads text as a Double and stops at the first character it cannot parse.
                    ' '1250.75' gives 1250.75, '12abc' gives 12 and an empty box gives 0 rather
                    ' than an error.
                    SQLCommand.Parameters.AddWithValue("@totsaleS", Val(TotalPrice))
                    SQLCommand.Parameters.AddWithValue("@discsale", Val(TotalDisc))
                    SQLCommand.Parameters.AddWithValue("@NETSALE", Val(TotalNet))
                    SQLCommand.Parameters.AddWithValue("@discount1", Val(txtDisc1.Text))
                    SQLCommand.Parameters.AddWithValue("@discount2", Val(txtDisc2.Text))
                    SQLCommand.Parameters.AddWithValue("@discount3", Val(txtDisc3.Text))
                    SQLCommand.Parameters.AddWithValue("@remark1", "")
                    SQLCommand.Parameters.AddWithValue("@remark2", "")
                    SQLCommand.Parameters.AddWithValue("@remark3", "")
                    SQLCommand.Parameters.AddWithValue("@usedinvno", "")
                    ' Creator id, name and timestamp are passed only on insert. The update call
                    ' below omits them, along with INVTSTATUS.
                    SQLCommand.Parameters.AddWithValue("@Cuserid", UserId.ToString.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@Cusername", UserName.ToString.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CDATE", DateTime.Now)
                    ' A new header starts unposted, not loaded and with status OPEN. The posting
                    ' user fields are blank, while Pdate still receives the current time.
                    SQLCommand.Parameters.AddWithValue("@posted", "0")
                    SQLCommand.Parameters.AddWithValue("@Puserid", "")
                    SQLCommand.Parameters.AddWithValue("@Pusername", "")
                    SQLCommand.Parameters.AddWithValue("@Pdate", DateTime.Now)
                    SQLCommand.Parameters.AddWithValue("@loaded", "0")
                    SQLCommand.Parameters.AddWithValue("@status", "OPEN")
                    SQLCommand.Parameters.AddWithValue("@INVTSTATUS", "0")
                    ' Picker, checker and auditor codes are stored trimmed and uppercased. Blank
                    ' boxes are sent as empty strings, not nulls.
                    SQLCommand.Parameters.AddWithValue("@PICKER1", txtPick1.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER2", txtPick2.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER3", txtPick3.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER4", txtPick4.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER5", txtPick5.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER6", txtPick6.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER7", txtPick7.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER8", txtPick8.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER9", txtPick9.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER10", txtPick10.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER1", txtCheck1.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER2", txtCheck2.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER3", txtCheck3.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER4", txtCheck4.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER5", txtCheck5.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER6", txtCheck6.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER7", txtCheck7.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER8", txtCheck8.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER9", txtCheck9.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER10", txtCheck10.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@AUDITOR1", txtAudit1.Text.Trim.ToUpper)
                    SQLCommand.ExecuteNonQuery()
                    ' SaveItem opens and closes the connection itself and catches its own errors.
                    ' This line and the disable below therefore run even if the item save was
                    ' rolled back.
                    Call SaveItem()
                    ' Disabling the box switches later saves of this invoice to the update branch.
                    txtInvoiceNo.Enabled = False
                End If
            ElseIf txtInvoiceNo.Enabled = False Then
                ' On the update path the header must already exist. Otherwise nothing is written
                ' and a message is shown.
                If recordexist(txtInvoiceNo.Text.ToString.ToUpper.Trim, "SI_HEAD", "invoice") = True Then
                    Call connection.OpenConn()
                    SQLCommand = New SqlCommand("si_headupdate", connection.conn)
                    SQLCommand.CommandType = CommandType.StoredProcedure
                    SQLCommand.Parameters.AddWithValue("@invoice", txtInvoiceNo.Text.ToString.ToUpper.Trim)
                    SQLCommand.Parameters.AddWithValue("@smcode", txtSMCode.Text.ToString.ToUpper.Trim)
                    SQLCommand.Parameters.AddWithValue("@invdate", txtInvDate.Text.ToString.Trim)
                    SQLCommand.Parameters.AddWithValue("@custcode", txtCustCode.Text.ToString.ToUpper.Trim)
                    Dim termRow As DataRowView
                    termRow = cboTerm.SelectedItem
                    Dim term As String
                    Dim days As Integer
                    term = termRow.Item("CODE").ToString
                    days = termRow.Item("DAYS").ToString
                    SQLCommand.Parameters.AddWithValue("@term", term)
                    SQLCommand.Parameters.AddWithValue("@days", days)
                    SQLCommand.Parameters.AddWithValue("@dc", ValDC)
                    SQLCommand.Parameters.AddWithValue("@ps", Me.txtPS.Value)
                    SQLCommand.Parameters.AddWithValue("@totcost", 0)
                    SQLCommand.Parameters.AddWithValue("@totsaleS", Val(TotalPrice))
                    SQLCommand.Parameters.AddWithValue("@discsale", Val(TotalDisc))
                    SQLCommand.Parameters.AddWithValue("@NETSALE", Val(TotalNet))
                    SQLCommand.Parameters.AddWithValue("@discount1", Val(txtDisc1.Text))
                    SQLCommand.Parameters.AddWithValue("@discount2", Val(txtDisc2.Text))
                    SQLCommand.Parameters.AddWithValue("@discount3", Val(txtDisc3.Text))
                    SQLCommand.Parameters.AddWithValue("@remark1", "")
                    SQLCommand.Parameters.AddWithValue("@remark2", "")
                    SQLCommand.Parameters.AddWithValue("@remark3", "")
                    SQLCommand.Parameters.AddWithValue("@usedinvno", "")
                    ' The update sends the same status values as the insert, so saving an existing
                    ' header sets it to posted '0', loaded '0' and status OPEN again.
                    SQLCommand.Parameters.AddWithValue("@posted", "0")
                    SQLCommand.Parameters.AddWithValue("@Puserid", "")
                    SQLCommand.Parameters.AddWithValue("@Pusername", "")
                    SQLCommand.Parameters.AddWithValue("@Pdate", DateTime.Now)
                    SQLCommand.Parameters.AddWithValue("@loaded", "0")
                    SQLCommand.Parameters.AddWithValue("@status", "OPEN")
                    SQLCommand.Parameters.AddWithValue("@PICKER1", txtPick1.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER2", txtPick2.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER3", txtPick3.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER4", txtPick4.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER5", txtPick5.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER6", txtPick6.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER7", txtPick7.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER8", txtPick8.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER9", txtPick9.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@PICKER10", txtPick10.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER1", txtCheck1.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER2", txtCheck2.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER3", txtCheck3.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER4", txtCheck4.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER5", txtCheck5.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER6", txtCheck6.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER7", txtCheck7.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER8", txtCheck8.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER9", txtCheck9.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@CHECKER10", txtCheck10.Text.Trim.ToUpper)
                    SQLCommand.Parameters.AddWithValue("@AUDITOR1", txtAudit1.Text.Trim.ToUpper)


                    SQLCommand.ExecuteNonQuery()
                    Call SaveItem()
                    txtInvoiceNo.Enabled = False
                Else
                    MsgBox("Invoice not found for updating", MsgBoxStyle.Critical)
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' Close also runs after SaveItem has already closed the connection; closing a closed
            ' SqlConnection has no effect.
            connection.conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces every SI_ITEM row for the current invoice with the rows of DataSet.Tables("item").
    ''' It issues one delete and then one si_itemadd call per row, all in a single transaction, so a
    ''' failure part way leaves the previously saved item rows untouched. SaveHead calls it after
    ''' its header command.
    ''' </summary>
    Public Sub SaveItem()
        Dim num As Long
        Dim tran As SqlTransaction = Nothing
        Try
            Dim dr As DataRow
            num = 0
            Call connection.OpenConn()
            ' Every command below must have Transaction set to tran, because a SqlCommand on a
            ' connection with a pending local transaction fails otherwise.
            tran = connection.conn.BeginTransaction()
            ' Deleting first and reinserting means lines removed from the table disappear from the
            ' database, and the remaining lines get fresh numbers.
            SQLCommand = New SqlCommand("delete from SI_ITEM where invoice = @invoice", connection.conn)
            SQLCommand.Transaction = tran
            SQLCommand.Parameters.AddWithValue("@invoice", txtInvoiceNo.Text.ToString.ToUpper.Trim)
            SQLCommand.ExecuteNonQuery()

            For Each dr In DataSet.Tables("item").Rows
                num = num + 1
                SQLCommand = New SqlCommand("si_itemadd", connection.conn)
                SQLCommand.Transaction = tran
                SQLCommand.CommandType = CommandType.StoredProcedure
                SQLCommand.Parameters.AddWithValue("@invoice", txtInvoiceNo.Text.ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@num", num)
                ' Numeric columns go through Val, so blank or non-numeric text becomes 0.
                ' baseunit, um_use and DATEEXPIRE are passed as the row holds them, and
                ' AddWithValue infers their parameter type from that value.
                SQLCommand.Parameters.AddWithValue("@case", Val(dr("case")))
                SQLCommand.Parameters.AddWithValue("@pcs", Val(dr("pcs")))
                SQLCommand.Parameters.AddWithValue("@pcode", dr("pcode").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@pname", dr("pname").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@baseunit", dr("baseunit"))
                SQLCommand.Parameters.AddWithValue("@basecost", Val(dr("basecost")))
                SQLCommand.Parameters.AddWithValue("@qtycase", Val(dr("qtycase")))
                SQLCommand.Parameters.AddWithValue("@m_fl", dr("m_fl").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@cost_fl", Val(dr("cost_fl")))
                ' qtyloose is sent as trimmed uppercase text, unlike qtycase, which is converted
                ' with Val.
                SQLCommand.Parameters.AddWithValue("@qtyloose", dr("qtyloose").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@m_ls", dr("m_ls").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@cost_ls", Val(dr("cost_ls")))
                SQLCommand.Parameters.AddWithValue("@scheme1", Val(dr("scheme1")))
                SQLCommand.Parameters.AddWithValue("@lsch1", Val(dr("lsch1")))
                SQLCommand.Parameters.AddWithValue("@scheme2", Val(dr("scheme2")))
                SQLCommand.Parameters.AddWithValue("@lsch2", Val(dr("lsch2")))
                SQLCommand.Parameters.AddWithValue("@scheme3", Val(dr("scheme3")))
                SQLCommand.Parameters.AddWithValue("@lsch3", Val(dr("lsch3")))
                SQLCommand.Parameters.AddWithValue("@scheme4", Val(dr("scheme4")))
                SQLCommand.Parameters.AddWithValue("@lsch4", Val(dr("lsch4")))
                SQLCommand.Parameters.AddWithValue("@ps_use", Val(dr("ps_use")))
                SQLCommand.Parameters.AddWithValue("@um_use", dr("um_use"))
                SQLCommand.Parameters.AddWithValue("@price_use", Val(dr("price_use")))
                SQLCommand.Parameters.AddWithValue("@tot_PRICE", Val(dr("tot_PRICE")))
                SQLCommand.Parameters.AddWithValue("@amt_disc", Val(dr("amt_disc")))
                SQLCommand.Parameters.AddWithValue("@udisc1", Val(dr("udisc1")))
                SQLCommand.Parameters.AddWithValue("@udisc2", Val(dr("udisc2")))
                SQLCommand.Parameters.AddWithValue("@udisc3", Val(dr("udisc3")))
                SQLCommand.Parameters.AddWithValue("@LOTNO", dr("LOTNO").ToString.ToUpper.Trim)
                SQLCommand.Parameters.AddWithValue("@DATEEXPIRE", dr("DATEEXPIRE"))
                ' Every line takes the location currently shown in cboLocation rather than a value
                ' from the row.
                SQLCommand.Parameters.AddWithValue("@LOCATION", cboLocation.Text.ToString.ToUpper.Trim)
                SQLCommand.ExecuteNonQuery()
            Next
            ' The delete and all inserts are committed together only after the last insert
            ' succeeds. The message appears only after the commit.
            tran.Commit()

            MsgBox("Record Save", MsgBoxStyle.OkOnly)

        Catch ex As Exception
            ' tran is Nothing if opening the connection or BeginTransaction failed. Its Connection
            ' is Nothing once it has been committed or rolled back, so Rollback runs only on a
            ' transaction that is still pending.
            If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then
                tran.Rollback()
            End If
            MsgBox(ex.Message)
        Finally
            connection.conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Resets every header field to its new-invoice default. Text boxes are emptied, the date
    ''' becomes today as MM/dd/yyyy, the first term is selected if any exist, PS is set to 1, and
    ''' discounts and totals become 0.00. It does not change txtInvoiceNo.Enabled or the item table.
    ''' </summary>
    Public Sub BlanckHead()
        Try
            txtInvoiceNo.Text = ""
            txtCustCode.Text = ""
            txtCustomer.Text = ""
            txtCP.Text = ""
            txtAddress.Text = ""
            txtInvDate.Text = Format(DateTime.Now, "MM/dd/yyyy")
            txtSMCode.Text = ""
            txtSMName.Text = ""
            ' Setting SelectedIndex to 0 on an empty combo would throw, hence the count check.
            ' With no terms the selection stays empty, and a later SaveHead fails when it reads
            ' the term.
            If cboTerm.Items.Count > 0 Then
                cboTerm.SelectedIndex = 0
            End If
            txtPS.Value = 1
            txtDisc1.Text = "0.00"
            txtDisc2.Text = "0.00"
            txtDisc3.Text = "0.00"
            txtStatus.Text = ""
            txtSale.Text = "0.00"
            txtDisc.Text = "0.00"
            txtNet.Text = "0.00"
            txtPick1.Text = ""
            txtPick2.Text = ""
            txtPick3.Text = ""
            txtPick4.Text = ""
            txtPick5.Text = ""
            txtPick6.Text = ""
            txtPick7.Text = ""
            txtPick8.Text = ""
            txtPick9.Text = ""
            txtPick10.Text = ""

            txtPickName1.Text = ""
            txtPickName2.Text = ""
            txtPickName3.Text = ""
            txtPickName4.Text = ""
            txtPickName5.Text = ""
            txtPickName6.Text = ""
            txtPickName7.Text = ""
            txtPickName8.Text = ""
            txtPickName9.Text = ""
            txtPickName10.Text = ""

            txtCheck1.Text = ""
            txtCheck2.Text = ""
            txtCheck3.Text = ""
            txtCheck4.Text = ""
            txtCheck5.Text = ""
            txtCheck6.Text = ""
            txtCheck7.Text = ""
            txtCheck8.Text = ""
            txtCheck9.Text = ""
            txtCheck10.Text = ""

            txtCheckName1.Text = ""
            txtCheckName2.Text = ""
            txtCheckName3.Text = ""
            txtCheckName4.Text = ""
            txtCheckName5.Text = ""
            txtCheckName6.Text = ""
            txtCheckName7.Text = ""
            txtCheckName8.Text = ""
            txtCheckName9.Text = ""
            txtCheckName10.Text = ""

            txtAudit1.Text = ""
            txtAuditName1.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new invoice. It clears and re-enables the invoice number so the next SaveHead takes
    ''' the insert path, then reloads items and blanks the header.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            Dim toupdate As String
            ' mode is saved before setMode("All") and written back at the end, so the variable
            ' ends with its earlier value even though setMode ran with "All".
            toupdate = mode
            setMode("All")
            txtInvoiceNo.Text = ""
            txtInvoiceNo.Enabled = True
            ' LoadSIItem runs after the invoice number has been cleared and before the header is
            ' blanked.
            Call LoadSIItem()
            Call BlanckHead()
            txtInvoiceNo.Focus()
            mode = toupdate
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub


End Class
