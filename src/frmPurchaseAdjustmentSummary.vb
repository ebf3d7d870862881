' Shows one supplier's purchase book entries for a date and batch, lets the user set an additional
' discount, and posts the batch while previewing and printing a Crystal Reports summary. generate
' drives the main path: loadBatch sets the batch number, loadInvoices queries the grouped rows
' into the grid and refreshes the preview through print, and total sums the rows into the text
' boxes and sets subTotal. The two discount boxes stay in step through computeDiscountAmount and
' computeDiscountRate, both based on subTotal. postMode, read by most methods, switches the form
' between an editable view that posts and a read-only posted view that reopens a batch.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms

Public Class frmPurchaseAdjustmentSummary

    ''' <summary>
    ''' Parameter and logon objects are refilled on each print call, and CRSource keeps the last
    ''' loaded template, so printToPrinter and FormClosed act on whichever report print loaded last.
    ''' </summary>
    Dim Cparams As New ParameterFields()
    Dim Cparam As New ParameterField()
    Dim CParamVal As New ParameterDiscreteValue
    Dim CRSource As New ReportDocument
    Dim crtableLogoninfos As New TableLogOnInfos
    Dim crtableLogoninfo As New TableLogOnInfo
    Dim crConnectionInfo As New ConnectionInfo
    Dim CrTables As Tables
    Dim CrTable As Table

    ''' <summary>
    ''' Rows of the last query; it stays Nothing until loadInvoices first succeeds, which clear
    ''' checks for.
    ''' </summary>
    Dim table As DataTable
    ''' <summary>
    ''' Sum of PAYABLE set by total; both discount computations use it as their base amount.
    ''' </summary>
    Dim subTotal As Double
    ''' <summary>
    ''' Selects the posted view: initUI disables editing, loadBatch, the discount computations and
    ''' updateDiscount exit early, and print loads the posted template.
    ''' </summary>
    Dim postMode As Object = False

    Private Sub frmPurchaseAdjustmentSummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ' Sizing stays off: Mono's grid throws sizing new columns as it binds.
        Data.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        initUI()
        ReportUtil.FormatViewer(cr)
        loadSupplier()
    End Sub

    Private Sub frmPurchaseAdjustmentSummary_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The viewer is detached before the document it shows is closed and disposed.
        cr.ReportSource = Nothing
        CRSource.Close()
        CRSource.Dispose()
    End Sub

    ''' <summary>
    ''' The code is both shown and used as the value, so SelectedValue yields the code passed to the
    ''' queries; binding raises SelectedValueChanged, which reaches clear while table is still
    ''' Nothing.
    ''' </summary>
    Private Sub loadSupplier()
        Dim DBO As New SupplierDao
        Dim rec As Object = DBO.getSupplierList

        With cboSupplier
            .DataSource = rec
            .DisplayMember = "SPCODE"
            .ValueMember = "SPCODE"
        End With
    End Sub

    Private Sub loadInvoices()
        Try
            Dim supplier As String = ""

            ' An empty supplier box sends an empty code to the query instead of reading
            ' SelectedValue.
            If cboSupplier.Text.Trim = "" Then
            Else
                supplier = cboSupplier.SelectedValue.ToString
            End If

            Dim DBO As New PurchaseBookDao
            table = DBO.getPurchaseBookGroupList(supplier, CDate(dtInv.Text), postMode, txtBatch.Text.Trim.ToString)

            Data.DataSource = table
            Dim a As Integer
            ' These three columns stay in the table for total to read but are hidden from the
            ' grid.
            With Data
                .Columns("ADDITIONAL_DISCOUNT").Visible = False
                .Columns("ADDITIONAL_DISCOUNT_AMOUNT").Visible = False
                .Columns("EWT").Visible = False
            End With

            For a = 0 To Data.Columns.Count - 1
                Data.Columns(a).ReadOnly = True
            Next

            ' Every successful load also refreshes the preview, so generate always ends with a
            ' report shown.
            print()
        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub total()
        ' Commits pending row changes, including deletions made by clear, before the rows are
        ' read.
        table.AcceptChanges()
        Try
            Dim total As Double = 0.0
            Dim discount As Double = 0
            Dim payable As Double = 0
            Dim additionalDiscount As Double = 0
            Dim addDiscAmount As Double = 0
            Dim ewtAmount As Double = 0
            Dim ewt As Double = 0

            ' AMOUNT, DISCOUNT_TOTAL and PAYABLE are summed across rows, while the discount and
            ' EWT fields are assigned, so the last row's values are kept; with no rows every
            ' figure stays 0.
            For Each r As DataRow In table.Rows
                total += Val(r("AMOUNT"))
                discount += Val(r("DISCOUNT_TOTAL"))
                payable += Val(r("PAYABLE"))
                additionalDiscount = Val(r("ADDITIONAL_DISCOUNT"))
                addDiscAmount = Val(r("ADDITIONAL_DISCOUNT_AMOUNT"))
                ewt = Val(r("EWT"))
            Next : txtPercentDisc.Text = Format(additionalDiscount, "#,##0.00")
            txtAddDiscount.Text = Format(addDiscAmount, "#,##0.00")
            ' The formatted amount box is parsed back, so the payable below subtracts the
            ' additional discount amount: payable 10,000 and amount 500 show 9,500.00.
            Dim addDiscPercent As Double = Double.Parse(txtAddDiscount.Text.Trim)

            subTotal = payable
            txtTotal.Text = Format(total, "#,##0.00")
            txtDiscount.Text = Format(discount, "#,##0.00")

            ' EWT is set to 0 and shown as 0.00, so it does not reduce the payable here.
            ewtAmount = 0 : txtEWT.Text = Format(ewtAmount, "#,##0.00")

            txtPayable.Text = Format(payable - (addDiscPercent + ewtAmount), "#,##0.00")
        Catch ex As Exception
            MsgBox("Error displaying total. " & ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Changing supplier or date empties the rows and zeros the totals until generate runs again;
    ''' posting then stops with no data.
    ''' </summary>
    Private Sub cboSupplier_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSupplier.SelectedValueChanged
        clear()
    End Sub

    Private Sub dtInv_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtInv.ValueChanged
        clear()
    End Sub

    ''' <summary>
    ''' Order matters: the batch is set before the query and preview read txtBatch, and total needs
    ''' the table loadInvoices fills.
    ''' </summary>
    Private Sub generate()
        loadBatch()
        loadInvoices()
        total()
    End Sub

    Private Sub txtPercentDisc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPercentDisc.KeyDown
        ' Enter or Tab recomputes the amount from the percentage.
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            computeDiscountAmount()
        End If
    End Sub

    Private Sub txtAddDiscount_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddDiscount.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            computeDiscountRate()
        End If
    End Sub

    Private Sub txtAddDiscount_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddDiscount.KeyPress
        ' Accepts digits, control keys such as Backspace, and one decimal point; InStr returns a
        ' nonzero position when a point already exists, so after typing 12.5 a second point is
        ' rejected.
        If Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            If CStr(e.KeyChar) = "." Then
                If InStr(txtAddDiscount.Text, ".") Then
                    e.Handled = True
                Else
                    e.Handled = False
                End If
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtPercentDisc_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPercentDisc.LostFocus
        ' An emptied box is reset to 0.00 before recomputing so the parse has a number.
        If String.IsNullOrEmpty(txtPercentDisc.Text.Trim) Then
            txtPercentDisc.Text = "0.00"
        End If
        computeDiscountAmount()
    End Sub

    Private Sub computeDiscountAmount()
        If postMode Then Exit Sub
        Dim dPercent As Double = 0.0

        Try
            ' Unparsable text falls back to 0 and the box is reset to match.
            dPercent = Double.Parse(txtPercentDisc.Text.Trim)
        Catch ex As Exception
            dPercent = 0.0 : txtPercentDisc.Text = "0"
        End Try
        Dim discRate As Object = dPercent / 100

        ' Example: subTotal 10,000 at 5 percent gives 500.00 and a payable of 9,500.00.
        Dim additionalDisc As Double = subTotal * discRate
        txtAddDiscount.Text = Format(additionalDisc, "#,##0.00")

        Dim eWt As Double = 0
        txtPayable.Text = Format(subTotal - (additionalDisc + eWt), "#,##0.00")
    End Sub

    Private Sub computeDiscountRate()
        If postMode Then Exit Sub
        Dim discAmount As Object = 0
        Try
            discAmount = Double.Parse(txtAddDiscount.Text.Trim)
        Catch ex As Exception
            discAmount = 0 : txtAddDiscount.Text = "0"
        End Try

        ' Inverse of computeDiscountAmount: an amount of 250 against subTotal 10,000 shows 2.50
        ' percent and a payable of 9,750.00.
        Dim discRate As Object = (discAmount / subTotal) * 100
        txtPercentDisc.Text = Format(discRate, "#,##0.00")

        Dim eWt As Double = 0
        txtPayable.Text = Format(subTotal - (discAmount + eWt), "#,##0.00")
    End Sub

    Private Sub txtAddDiscount_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddDiscount.LostFocus
        If String.IsNullOrEmpty(txtAddDiscount.Text.Trim) Then
            txtAddDiscount.Text = "0.00"
        End If
        computeDiscountRate()
    End Sub

    Private Sub print()
        Try
            Dim supplier As String = ""
            If cboSupplier.Text.Trim = "" Then
            Else
                supplier = cboSupplier.SelectedValue.ToString
            End If

            ' New parameter objects are built each call so values from an earlier preview are not
            ' carried over; four parameters are passed: BATCH, SPCODE, DATE and user.
            Cparams = New ParameterFields
            Cparam = New ParameterField
            CParamVal = New ParameterDiscreteValue
            Cparam.Name = "BATCH"
            CParamVal.Value = Trim(txtBatch.Text.Trim.ToUpper)
            Cparam.CurrentValues.Add(CParamVal)
            Cparams.Add(Cparam)

            Cparam = New ParameterField
            Cparam.Name = "SPCODE"
            CParamVal = New ParameterDiscreteValue
            CParamVal.Value = Trim(supplier)
            Cparam.CurrentValues.Add(CParamVal)
            Cparams.Add(Cparam)

            Cparam = New ParameterField
            Cparam.Name = "DATE"
            CParamVal = New ParameterDiscreteValue
            CParamVal.Value = dtInv.Value
            Cparam.CurrentValues.Add(CParamVal)
            Cparams.Add(Cparam)

            Cparam = New ParameterField
            Cparam.Name = "user"
            CParamVal = New ParameterDiscreteValue
            CParamVal.Value = UserName.Trim
            Cparam.CurrentValues.Add(CParamVal)
            Cparams.Add(Cparam)

            ' The posted view uses its own template; both paths are relative to the program
            ' folder.
            If postMode Then
                CRSource.Load(Application.StartupPath.ToString & "\CR_Template\PUCHASE_BOOK_SUMMARY_POSTED.rpt")
            Else
                CRSource.Load(Application.StartupPath.ToString & "\CR_Template\PUCHASE_BOOK_SUMMARY.rpt")
            End If

            With crConnectionInfo
                .ServerName = connection.server
                .DatabaseName = connection.db
                .UserID = connection.user
                .Password = connection.pass.ToString.Trim
            End With

            ' Logon details are applied to each report table so the report reads from the server
            ' and database in the connection settings.
            CRSource.Refresh()
            CrTables = CRSource.Database.Tables
            For Each CrTable In CrTables
                crtableLogoninfo = CrTable.LogOnInfo
                crtableLogoninfo.ConnectionInfo = crConnectionInfo
                CrTable.ApplyLogOnInfo(crtableLogoninfo)
            Next

            cr.ReportSource = CRSource
            ' Parameters are handed to the viewer rather than set on the document.
            cr.ParameterFieldInfo = Cparams
            cr.Zoom(50)
            cr.ShowGroupTreeButton = False
            cr.DisplayGroupTree = False
            cr.Refresh()
        Catch ex As Exception
            MsgBox("Error generating preview. " & ex.Message.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub updateDiscount()
        ' Stores the percentage and amount for the supplier, date and batch with EWT as 0; a
        ' failure is only shown, so post continues afterwards.
        If postMode Then Exit Sub
        Try
            Dim sAdjust As New PurchaseBookDao
            Dim percentDisc As Double = Double.Parse(txtPercentDisc.Text.Trim)
            Dim disc As Double = Double.Parse(txtAddDiscount.Text.Trim)
            Dim eWt As Object = 0

            sAdjust.updateDiscount(cboSupplier.SelectedValue.ToString, CDate(dtInv.Text), percentDisc, disc, eWt, txtBatch.Text.Trim.ToUpper)

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Leaves the batch box as it is; generate then replaces it with a new number unless the form
    ''' is in posted mode.
    ''' </summary>
    Public Sub loadFromList(ByVal spcode As String, ByVal invDate As Date)
        Try
            cboSupplier.SelectedValue = spcode
            dtInv.Value = invDate
            generate()

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        generate()
    End Sub

    Private Sub clear()
        If table Is Nothing Then
            Exit Sub
        End If

        table.Rows.Clear()
        total()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Posts the displayed batch only when rows exist, a batch number is present, the group is not
    ''' already posted and the user confirms; generate then loads a new batch number and refreshes
    ''' the grid and preview.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim DBO As New PurchaseBookDao
        If table.Rows.Count <= 0 Then
            MsgBox("No data to post")
            Exit Sub
        End If

        If String.IsNullOrEmpty(txtBatch.Text.Trim.ToString) Then
            MsgBox("Invalid batch number. Please close the form and try again", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If DBO.groupIsPosted(cboSupplier.SelectedValue.ToString, dtInv.Text.Trim, txtBatch.Text.Trim.ToUpper) Then
            MsgBox("Purchase book entries are already posted", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Sure to post?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If post() Then
                MsgBox("Purchase book entries posted!", MsgBoxStyle.Information)
                generate()
                print()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Posts the purchase rows, saves the discount, then records and posts a supplier adjustment
    ''' debit for a nonzero additional discount (batch suffix -1) and for nonzero EWT (suffix -2).
    ''' Returns True only when no step threw; otherwise the message is shown and False is returned.
    ''' </summary>
    Private Function post() As Boolean
        Dim ok As Boolean = False
        Dim DBO As New PurchaseBookDao
        Dim SAO As New SupplierAdjustmentDao

        Try
            DBO.postPurchase(cboSupplier.SelectedValue.ToString, CDate(dtInv.Text.Trim), txtBatch.Text.Trim.ToUpper)

            updateDiscount()

            Dim additionalDisc As Double = Double.Parse(txtAddDiscount.Text.Trim)
            Dim advRecvRef As String = ReferenceUtil.getReferenceNumber("1016", "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO")

            If additionalDisc > 0 Then
                With SAO
                    .saveSupplierAdjustment(advRecvRef, 1, Now(), "PURCHASE_SUMMARY", txtBatch.Text.Trim.ToUpper & "-1", dtInv.Text.Trim, _
                    cboSupplier.SelectedValue.ToString, "DEBIT", "ADDDISC", "ADDITIONAL DISCOUNT", additionalDisc, _
                    "ADDITIONAL DISCOUNT FROM PURCHASE BOOK SUMMARY", "", Now.ToShortDateString, True)
                    .postSupplierAdjustment(advRecvRef)
                End With
            End If


            ' A reference number is fetched again for the EWT entry instead of reusing the
            ' discount entry's.
            advRecvRef = ReferenceUtil.getReferenceNumber("1016", "SUPPLIER_ADJUSTMENTS", "REFERENCE_NO")

            Dim EWT As Double = Double.Parse(txtEWT.Text.Trim)
            If EWT > 0 Then
                With SAO
                    .saveSupplierAdjustment(advRecvRef, 1, Now(), "PURCHASE_SUMMARY", txtBatch.Text.Trim.ToUpper & "-2", dtInv.Text.Trim, _
                    cboSupplier.SelectedValue.ToString, "DEBIT", "EWT", "EWT", EWT, _
                    "EWT FROM PURCHASE BOOK SUMMARY", "", Now.ToShortDateString, True)
                    .postSupplierAdjustment(advRecvRef)
                End With
            End If

            ok = True

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
        Return ok
    End Function

    ''' <summary>
    ''' Same checks and posting as Button5, but empty rows exit silently; afterwards it prints the
    ''' posted template to the printer before returning to the editable view.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim DBO As New PurchaseBookDao
        If table.Rows.Count <= 0 Then
            Exit Sub
        End If

        If String.IsNullOrEmpty(txtBatch.Text.Trim.ToString) Then
            MsgBox("Invalid batch number. Please close the form and try again", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If DBO.groupIsPosted(cboSupplier.SelectedValue.ToString, dtInv.Text.Trim, txtBatch.Text.Trim.ToUpper) Then
            MsgBox("Purchase book entries are already posted", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Sure to post?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If post() Then
                MsgBox("Purchase book entries posted!", MsgBoxStyle.Information)

                ' postMode has to be restored before generate, or loadBatch would skip the new
                ' batch number and print would keep the posted template.
                postMode = True
                print()
                printToPrinter()

                postMode = False
                generate()
                print()
            End If
        End If
    End Sub

    Private Sub printToPrinter()
        Try
            ' One copy, uncollated; start and end pages of 0 print every page.
            CRSource.PrintToPrinter(1, False, 0, 0)
            MsgBox("Data has been send to printer", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        printToPrinter()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Opens the list that matches the current mode.
        If postMode Then
            With frmPurchaseAdjustmentPosted
                .Visible = True
                .BringToFront()
            End With
        Else
            With frmPurchaseAdjustmentList
                .Visible = True
                .BringToFront()
            End With
        End If

    End Sub

    Private Sub loadBatch()
        If postMode Then Exit Sub
        ' Takes the next number for PURCHASE_BOOK.POST_BATCH; in posted mode the batch being
        ' viewed is kept.
        Dim batch As Object = ReferenceUtil.getReferenceNumber("1017", "PURCHASE_BOOK", "POST_BATCH")
        txtBatch.Text = batch
    End Sub

    ''' <summary>
    ''' Changes only which controls are enabled or visible; loaded rows stay until generate runs.
    ''' </summary>
    Public Sub setPostMode(ByVal mPostMode As Boolean)
        postMode = mPostMode
        initUI()
    End Sub

    ''' <summary>
    ''' Opens a given batch: in posted mode the batch stays as given, while in editable mode
    ''' loadBatch inside generate replaces it.
    ''' </summary>
    Public Sub loadFromList(ByVal batch As String, ByVal spcode As String, ByVal invdate As String)
        txtBatch.Text = batch
        cboSupplier.SelectedValue = spcode
        dtInv.Value = CDate(invdate)
        generate()
    End Sub

    ''' <summary>
    ''' The posted view locks the inputs, hides generate and both post buttons, and shows the reopen
    ''' button; the editable view does the reverse.
    ''' </summary>
    Private Sub initUI()
        If postMode Then
            cboSupplier.Enabled = False
            dtInv.Enabled = False
            Button1.Visible = False
            txtPercentDisc.Enabled = False
            txtAddDiscount.Enabled = False
            txtEWT.Enabled = False
            Button5.Visible = False
            Button6.Visible = True
            Button7.Visible = False
        Else
            cboSupplier.Enabled = True
            dtInv.Enabled = True
            Button1.Visible = True
            txtPercentDisc.Enabled = True
            txtAddDiscount.Enabled = True
            txtEWT.Enabled = True
            Button5.Visible = True
            Button6.Visible = False
            Button7.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Reopens a batch only if it exists with POSTED = 1 and the user confirms; the batch box is
    ''' then cleared and generate reruns with it empty.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If String.IsNullOrEmpty(txtBatch.Text.Trim) Then
            MsgBox("Batch number is required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Not recordIsPosted(txtBatch.Text.Trim, "PURCHASE_BOOK", "POST_BATCH", "POSTED", "1") Then
            MsgBox("Invalid batch number. Record do not exist or not posted", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Sure to reopen", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If reopen() Then
                MsgBox("Reopen complete", MsgBoxStyle.Information)
                txtBatch.Text = ""
                generate()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the data layer's result; an exception shows a message and gives False.
    ''' </summary>
    Private Function reopen() As Boolean
        Dim ok As Boolean = False
        Try
            Dim BO As New PurchaseBookDao
            ok = BO.reopenPurchaseBookSummary(txtBatch.Text.Trim.ToUpper)

        Catch ex As Exception
            MsgBox("Unable to reopen. " & ex.Message.ToString)
        End Try
        Return ok
    End Function

End Class
