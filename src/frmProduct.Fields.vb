' Loads one product into the form and drives data entry across its boxes. LoadUpdate fetches the
' row for the code in txtPCode through the PRODUCT_SELECT_ITEM stored procedure and copies each
' column into a box. The key handlers then move the user from box to box. Category, brand and unit
' codes are checked with recordexist, and a search dialog opens when a code is blank or not found.
' The cost boxes are chained: editing txtQTTCase recomputes txtCostFL from txtCostuse, and editing
' txtQTYLoose recomputes txtCostLoose from txtCostFL. Each of the four markup schemes keeps a
' percentage, a scheme price and an LSCH price in step, computed either from the percentage or
' back from the scheme price.
Imports System.Data.SqlClient
Partial Public Class frmProduct
    Inherits Form

    ''' <summary>
    ''' Uses the class's shared conn, SQLCommand and DR, so it must not run while another reader is
    ''' open on the same connection. If the procedure returns several rows, the loop writes each one
    ''' in turn and the boxes end up holding the last row.
    ''' </summary>
    Sub LoadUpdate()
        Try
            OpenConn()

            SQLCommand = New SqlCommand("PRODUCT_SELECT_ITEM", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            ' @ID is sent as 1 on every call; only @PCODE changes. It is taken from the box
            ' upper-cased and trimmed, so "  ab12 " is sent as "AB12".
            SQLCommand.Parameters.AddWithValue("@ID", 1)
            SQLCommand.Parameters.AddWithValue("@PCODE", txtPCode.Text.ToString.ToUpper.Trim)
            DR = SQLCommand.ExecuteReader
            If DR.HasRows Then
                While DR.Read

                    txtSPCode.Text = DR.Item("spcode").ToString.ToUpper.Trim
                    txtSPname.Text = DR.Item("spname").ToString.ToUpper.Trim
                    ' The stored code replaces whatever the user typed, so after a load the box
                    ' shows the code as the database holds it.
                    txtPCode.Text = DR.Item("pcode").ToString.ToUpper.Trim
                    txtDescription.Text = DR.Item("pname").ToString.ToUpper.Trim
                    txtBcode.Text = DR.Item("BCODE").ToString.ToUpper.Trim
                    txtCCode.Text = DR.Item("ccode").ToString.ToUpper.Trim
                    txtUnitUse.Text = DR.Item("unit_use").ToString.ToUpper.Trim
                    ' The format gives two decimals with thousands separators, so 1234.5 shows as
                    ' "1,234.50". This box is filled before txtQTTCase because the TextChanged
                    ' handler on txtQTTCase reads it.
                    txtCostuse.Text = Format(DR.Item("cost_use"), "#,##0.00")
                    txtMFL.Text = DR.Item("m_fl").ToString.ToUpper.Trim
                    ' Setting this box fires txtQTTCase_TextChanged, which overwrites txtCostFL
                    ' with txtCostuse divided by this quantity.
                    txtQTTCase.Text = DR.Item("qtycase").ToString.Trim
                    ' Written after txtQTTCase on purpose: the stored cost_fl replaces the value
                    ' that the TextChanged handler just computed. Swapping the two lines would
                    ' leave the computed figure on screen.
                    txtCostFL.Text = Format(DR.Item("cost_fl"), "#,##0.00")
                    txtMLS.Text = DR.Item("m_ls").ToString.ToUpper.Trim
                    ' As with the case quantity, this assignment fires txtQTYLoose_TextChanged,
                    ' which recomputes txtCostLoose from txtCostFL. The next line then replaces
                    ' that result with the stored cost_ls.
                    txtQTYLoose.Text = DR.Item("qtyloose").ToString.Trim
                    txtCostLoose.Text = Format(DR.Item("cost_ls"), "#,##0.00")
                    'MARKUP SCHEME
                    txtSM1.Text = Format(DR.Item("sm1"), "#,##0.00")
                    txtScheme1.Text = Format(DR.Item("scheme1"), "#,##0.00")
                    txtLSCH1.Text = Format(DR.Item("lsch1"), "#,##0.00")

                    txtSM2.Text = Format(DR.Item("sm2"), "#,##0.00")
                    txtScheme2.Text = Format(DR.Item("scheme2"), "#,##0.00")
                    txtLSCH2.Text = Format(DR.Item("lsch2"), "#,##0.00")

                    txtSM3.Text = Format(DR.Item("sm3"), "#,##0.00")
                    txtScheme3.Text = Format(DR.Item("scheme3"), "#,##0.00")
                    txtLSCH3.Text = Format(DR.Item("lsch3"), "#,##0.00")

                    txtSM4.Text = Format(DR.Item("sm4"), "#,##0.00")
                    txtScheme4.Text = Format(DR.Item("scheme4"), "#,##0.00")
                    txtLSCH4.Text = Format(DR.Item("lsch4"), "#,##0.00")

                    ' The value is assigned straight to Checked, so it must convert to Boolean. If
                    ' it does not, an exception jumps to the Catch, and the boxes below this line
                    ' keep their previous contents.
                    cboActivate.Checked = DR.Item("lockna")

                    ' These columns are read with ToString, so a null in any of them shows as an
                    ' empty box.
                    txtCreateUserID.Text = DR.Item("CreateUserID").ToString
                    txtCreateUserName.Text = DR.Item("CreateUserName").ToString
                    txtCreateDate.Text = DR.Item("CreateDate").ToString
                    txtUpdateuserID.Text = DR.Item("UpdateUserID").ToString
                    txtUpdateUserName.Text = DR.Item("UpdateUserName").ToString
                    txtUpdateDate.Text = DR.Item("UpdateDate").ToString

                    txtBarcode.Text = DR.Item("BARCODE").ToString
                    txtBarcodePcs.Text = DR.Item("BARCODE_PCS").ToString
                    txtSupplierPcode.Text = DR.Item("SUPPLIER_PCODE").ToString
                    txtSupplierPname.Text = DR.Item("SUPPLIER_PNAME").ToString
                    txtBuffer.Text = Format(DR.Item("BUFFER_CASE"), "#,##0.00")
                    ' Column names that contain a space are looked up exactly as written, space
                    ' included.
                    txtGood.Text = Format(DR.Item("GOOD STOCK"), "#,##0.00")
                    txtBad.Text = Format(DR.Item("BAD STOCK"), "#,##0.00")
                End While
            Else
                ' Nothing is cleared on a miss, so every box keeps what it held before the lookup.
                MsgBox("Product code not found", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            ' Any failure, whether in opening the connection, running the procedure or converting
            ' a column, lands here. Boxes filled before the failure keep their new values.
            MsgBox(ex.Message.ToString.ToUpper.Trim)
        Finally
            ' Runs whether the read succeeded, found no rows or threw, so the shared connection is
            ' closed after each call.
            conn.Close()
        End Try


    End Sub

#Region "CCODE"
    ''' <summary>
    ''' On Enter or Down, a blank code opens the category search. A code found by recordexist in
    ''' table "category", column "ccode" moves on to the brand box. An unknown code is cleared and
    ''' then the search opens. F1 always opens the search, and Up goes back to the description.
    ''' </summary>
    Private Sub txtCCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCCode.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If txtCCode.Text = "" Then
                CategorySearch()
            Else
                If recordexist(txtCCode.Text.ToString.ToUpper.Trim, "category", "ccode") Then
                    txtBcode.Focus()
                Else
                    ' Clearing first means an unknown code is not left sitting in the box while
                    ' the dialog is open.
                    txtCCode.Text = ""
                    CategorySearch()
                End If
            End If
        ElseIf e.KeyCode = Keys.F1 Then
            CategorySearch()
        ElseIf e.KeyCode = Keys.Up Then
            txtDescription.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Sets the dialog's txtmode to "PRODUCT" and shows it modally. The empty Catch swallows any
    ''' exception from opening the dialog, so the key handler carries on quietly.
    ''' </summary>
    Sub CategorySearch()
        Try
            With frmCatSearch
                .txtmode.Text = "PRODUCT"
                .ShowDialog()
            End With
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "BCODE"
    ''' <summary>
    ''' Follows the same pattern as the category box, with F1 tested first. A brand code found in
    ''' table "brand", column "bcode" moves on to txtUnitUse, and Up returns to txtCCode.
    ''' </summary>
    Private Sub txtBcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBcode.KeyDown
        If e.KeyCode = Keys.F1 Then
            BrandSearch()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If txtBcode.Text = "" Then
                txtBcode.Text = ""
                BrandSearch()
            Else
                If Not recordexist(txtBcode.Text.ToString.ToUpper.Trim, "brand", "bcode") Then
                    txtBcode.Text = ""
                    BrandSearch()
                Else
                    txtUnitUse.Focus()
                End If
            End If
        ElseIf e.KeyCode = Keys.Up Then
            txtCCode.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Unlike CategorySearch there is no Try here, so an exception from the dialog propagates out
    ''' of the calling key handler.
    ''' </summary>
    Sub BrandSearch()
        With frmBrandSearch
            .txtmode.Text = "PRODUCT"
            .ShowDialog()
        End With
    End Sub
#End Region

#Region "UNIT USE"
    ''' <summary>
    ''' The unit is checked against table "UNIT", column "UCODE", and a match moves on to
    ''' txtCostuse. Unlike the category and brand boxes, an unknown code is not cleared before the
    ''' search opens.
    ''' </summary>
    Private Sub txtUnitUse_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUnitUse.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If txtUnitUse.Text = "" Then
                UnitSearch("UNITUSE")
            Else
                If recordexist(txtUnitUse.Text.ToString.ToUpper.Trim, "UNIT", "UCODE") Then
                    txtCostuse.Focus()
                Else
                    UnitSearch("UNITUSE")
                End If
            End If
        ElseIf e.KeyCode = Keys.F1 Then
            UnitSearch("UNITUSE")
        ElseIf e.KeyCode = Keys.Up Then
            txtBcode.Focus()
        End If
    End Sub
    ''' <summary>
    ''' One unit dialog serves three boxes. The only thing that differs between the calls from
    ''' txtUnitUse, txtMFL and txtMLS is the field string ("UNITUSE", "MFL" or "MLS"), written
    ''' upper-cased to the dialog's txtField.
    ''' </summary>
    Sub UnitSearch(ByVal field As String)
        With frmUnitSearch
            .txtmode.Text = "PRODUCT"
            .txtField.Text = field.ToString.ToUpper
            .ShowDialog()
        End With
    End Sub
#End Region

#Region "M_FL"
    ''' <summary>
    ''' Uses the same unit check as txtUnitUse. A valid code moves on to txtQTTCase, and Up goes
    ''' back to txtCostuse.
    ''' </summary>
    Private Sub txtMFL_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMFL.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            If txtMFL.Text = "" Then
                UnitSearch("MFL")
            Else
                If recordexist(txtMFL.Text.ToString.ToUpper.Trim, "UNIT", "UCODE") Then
                    txtQTTCase.Focus()
                Else
                    UnitSearch("MFL")
                End If
            End If

        ElseIf e.KeyCode = Keys.F1 Then
            UnitSearch("MFL")
        ElseIf e.KeyCode = Keys.Up Then
            txtCostuse.Focus()
        End If
    End Sub
#End Region

#Region "M_LS"
    ''' <summary>
    ''' Uses the same unit check again. A valid code moves on to txtQTYLoose, and Up goes back to
    ''' txtCostFL.
    ''' </summary>
    Private Sub txtMLS_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMLS.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If txtMLS.Text = "" Then
                UnitSearch("MLS")
            Else
                If recordexist(txtMLS.Text.ToString.ToUpper.Trim, "UNIT", "UCODE") Then
                    txtQTYLoose.Focus()
                Else
                    UnitSearch("MLS")
                End If
            End If
        ElseIf e.KeyCode = Keys.F1 Then
            UnitSearch("MLS")
        ElseIf e.KeyCode = Keys.Up Then
            txtCostFL.Focus()
        End If
    End Sub
#End Region

#Region "COST_USE"
    Private Sub txtCostuse_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCostuse.KeyDown
        ' Focus stays here until the cost is non-zero. A blank or exactly "0" is set to "0" and
        ' focus does not move. Because the test is an exact string match, "0.00" counts as
        ' non-zero text and moves on to txtMFL.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then   '0 value if null
            If txtCostuse.Text = "" Or txtCostuse.Text = "0" Then
                txtCostuse.Text = "0"
            Else
                txtMFL.Focus()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            txtUnitUse.Focus()
        End If
    End Sub

#End Region

#Region "QTTCASE"
    Private Sub txtQTTCase_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQTTCase.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' Focus stays here while the quantity is blank or "0". Any other entry moves on to
            ' txtCostFL.
            If txtQTTCase.Text = "" Or txtQTTCase.Text = "0" Then
                txtQTTCase.Text = "0"
            Else
                txtCostFL.Focus()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            txtMFL.Focus()
        End If
    End Sub
    Private Sub txtQTTCase_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQTTCase.KeyPress
        ' Only digits and control keys such as Backspace get through, so the quantity cannot take
        ' a decimal point or a sign.
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub txtQTTCase_LostFocus(sender As Object, e As EventArgs) Handles txtQTTCase.LostFocus
        ZeroOnLooseFocus(txtQTTCase)
    End Sub

    Private Sub txtQTTCase_TextChanged(sender As Object, e As EventArgs) Handles txtQTTCase.TextChanged
        Try
            ' Each edit recomputes txtCostFL as txtCostuse divided by this quantity. For example,
            ' a cost of 1,200.00 with a quantity of 24 gives "50.00". A blank quantity sets
            ' txtCostFL to "0". Text that will not parse is swallowed by the empty Catch, and
            ' txtCostFL keeps its old value.
            If txtQTTCase.Text = "" Then
                txtCostFL.Text = "0"
            Else
                txtCostFL.Text = Format(Convert.ToDouble(txtCostuse.Text) / Convert.ToDouble(txtQTTCase.Text), "#,##0.00")
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "COST_FL"
    Private Sub txtCostFL_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCostFL.KeyDown
        Try
            '0 value if null
            If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
                If txtCostFL.Text = "" Then
                    txtCostFL.Text = "0"
                End If
                txtMLS.Focus()
            ElseIf e.KeyCode = Keys.Up Then
                txtQTTCase.Focus()
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtCostFL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCostFL.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf e.KeyChar = "."c Then
            If txtCostFL.Text.Contains(".") Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub txtCostFL_LostFocus(sender As Object, e As EventArgs) Handles txtCostFL.LostFocus
        ZeroOnLooseFocus(txtCostFL)
    End Sub
#End Region

#Region "COST_USE"
    Private Sub txtCostuse_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCostuse.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf e.KeyChar = "."c Then
            If txtCostuse.Text.Contains(".") Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtCostuse_LostFocus(sender As Object, e As EventArgs) Handles txtCostuse.LostFocus
        ZeroOnLooseFocus(txtCostuse)
    End Sub

#End Region

#Region "COST_LOOSE"
    Private Sub txtCostLoose_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCostLoose.KeyDown

        ' A blank is filled with "0", and focus then moves to txtSM1, the first markup box.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            '0 value if null
            If txtCostLoose.Text = "" Then
                txtCostLoose.Text = "0"
            End If
            txtSM1.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            txtQTYLoose.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            txtQTTCase.Focus()
        End If
    End Sub
    Private Sub txtCostLoose_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCostLoose.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf e.KeyChar = "."c Then
            If txtCostLoose.Text.Contains(".") Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub txtCostLoose_LostFocus(sender As Object, e As EventArgs) Handles txtCostLoose.LostFocus
        ZeroOnLooseFocus(txtCostLoose)
    End Sub
#End Region

#Region "QTYLOOSE"
    Private Sub txtQTYLoose_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQTYLoose.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' Focus stays here while the quantity is blank or "0". Any other entry moves on to
            ' txtCostLoose.
            If txtQTYLoose.Text = "" Or txtQTYLoose.Text = "0" Then
                '0 value if null
                txtQTYLoose.Text = "0"
            Else
                txtCostLoose.Focus()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            txtMLS.Focus()
        End If
    End Sub
    Private Sub txtQTYLoose_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQTYLoose.KeyPress
        'NUMBER ONLY
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub txtQTYLoose_LostFocus(sender As Object, e As EventArgs) Handles txtQTYLoose.LostFocus
        ZeroOnLooseFocus(txtQTYLoose)
    End Sub

    Private Sub txtQTYLoose_TextChanged(sender As Object, e As EventArgs) Handles txtQTYLoose.TextChanged
        Try
            ' Each edit recomputes txtCostLoose as txtCostFL divided by this quantity. For
            ' example, 50.00 divided by 12 is 4.1666…, which shows as "4.17". A blank sets
            ' txtCostLoose to "0", and parse failures are swallowed.
            If txtQTYLoose.Text = "" Then
                txtCostLoose.Text = "0"
            Else
                txtCostLoose.Text = Format(Convert.ToDouble(txtCostFL.Text) / Convert.ToDouble(txtQTYLoose.Text), "#,##0.00")
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "SCHEMES"

    Private Sub txtSM1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSM1.KeyDown
        ' Enter on a blank percentage zeroes all three boxes of scheme 1 and keeps focus here. Any
        ' other entry recomputes both prices through SCHEME1. Down moves to txtScheme1 without
        ' recomputing anything.
        If e.KeyCode = Keys.Enter Then
            If txtSM1.Text = "" Then
                'zero value for null
                txtSM1.Text = "0"
                txtScheme1.Text = "0"
                txtLSCH1.Text = "0"
            Else
                'INPUTING MARKUP VALUE
                SCHEME1()
                txtScheme1.Focus()
            End If

        ElseIf e.KeyCode = Keys.Up Then
            txtCostLoose.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            txtScheme1.Focus()
        End If

    End Sub

    Private Sub SCHEME1()

        Try 'inputing markup values
            ' Both prices are cost plus cost times percentage over 100. For example, txtCostFL
            ' 50.00 with txtSM1 20 gives 50 + 10 = "60.00". If a box will not parse, the Catch
            ' leaves the remaining assignments undone, so txtScheme1 can be updated while txtLSCH1
            ' is not.
            txtScheme1.Text = Format(Convert.ToDouble(txtCostFL.Text) + Convert.ToDouble(txtCostFL.Text) * (Convert.ToDouble(txtSM1.Text) / 100), "#,##0.00")
            ' The loose price uses the same percentage on txtCostLoose. For example, 4.17 at 20
            ' gives 5.004, which shows as "5.00".
            txtLSCH1.Text = Format(Convert.ToDouble(txtCostLoose.Text) + Convert.ToDouble(txtCostLoose.Text) * (Convert.ToDouble(txtSM1.Text) / 100), "#,##0.00")

        Catch ex As Exception

        End Try


    End Sub
    Private Sub SCHEME2()

        Try 'inputing markup values
            ' Computes scheme 2 in the same way as SCHEME1, using txtSM2 and writing to txtScheme2
            ' and txtLSCH2.
            txtScheme2.Text = Format(Convert.ToDouble(txtCostFL.Text) + Convert.ToDouble(txtCostFL.Text) * (Convert.ToDouble(txtSM2.Text) / 100), "#,##0.00")
            txtLSCH2.Text = Format(Convert.ToDouble(txtCostLoose.Text) + Convert.ToDouble(txtCostLoose.Text) * (Convert.ToDouble(txtSM2.Text) / 100), "#,##0.00")

        Catch ex As Exception

        End Try


    End Sub
    Private Sub SCHEME3()

        Try 'inputing markup values
            ' Computes scheme 3 in the same way, using txtSM3 and writing to txtScheme3 and
            ' txtLSCH3.
            txtScheme3.Text = Format(Convert.ToDouble(txtCostFL.Text) + Convert.ToDouble(txtCostFL.Text) * (Convert.ToDouble(txtSM3.Text) / 100), "#,##0.00")
            txtLSCH3.Text = Format(Convert.ToDouble(txtCostLoose.Text) + Convert.ToDouble(txtCostLoose.Text) * (Convert.ToDouble(txtSM3.Text) / 100), "#,##0.00")

        Catch ex As Exception

        End Try


    End Sub
    Private Sub SCHEME4()

        Try 'inputing markup values
            ' Computes scheme 4 in the same way, using txtSM4 and writing to txtScheme4 and
            ' txtLSCH4.
            txtScheme4.Text = Format(Convert.ToDouble(txtCostFL.Text) + Convert.ToDouble(txtCostFL.Text) * (Convert.ToDouble(txtSM4.Text) / 100), "#,##0.00")
            txtLSCH4.Text = Format(Convert.ToDouble(txtCostLoose.Text) + Convert.ToDouble(txtCostLoose.Text) * (Convert.ToDouble(txtSM4.Text) / 100), "#,##0.00")

        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtScheme1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtScheme1.KeyDown
        If e.KeyCode = Keys.Down Then
            txtLSCH1.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            txtSM1.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter on a blank or "0" price zeroes the price, LSCH and percentage boxes of scheme
            ' 1. Any other price is used by MARKUP1 to work the percentage back out. Down and Up
            ' only move focus.
            If txtScheme1.Text = "" Or txtScheme1.Text = "0" Then
                'zero value for null
                txtScheme1.Text = "0"
                txtLSCH1.Text = "0"
                txtSM1.Text = "0"
            Else
                'inputing MARKUP VALUE
                MARKUP1()
                txtLSCH1.Focus()
            End If
        End If


    End Sub

    Private Sub MARKUP1()

        Try
            ' This is the reverse of SCHEME1: the percentage is (price − cost) / cost × 100. For
            ' example, a price of 55 on a cost of 45 gives 22.2222…. The result is assigned
            ' unformatted, so the percentage box can show many decimals.
            txtSM1.Text = ((Convert.ToDouble(txtScheme1.Text) - Convert.ToDouble(txtCostFL.Text)) / Convert.ToDouble(txtCostFL.Text)) * 100
            ' The loose price is rebuilt from the percentage just written, so it matches what
            ' SCHEME1 would give for that percentage.
            txtLSCH1.Text = Format(Convert.ToDouble(txtCostLoose.Text) + Convert.ToDouble(txtCostLoose.Text) * (Convert.ToDouble(txtSM1.Text) / 100), "#,##0.00")
        Catch ex As Exception

        End Try


    End Sub
    Private Sub MARKUP2()

        Try
            ' Works back the scheme 2 percentage from txtScheme2 and txtCostFL, then rebuilds
            ' txtLSCH2 from it.
            txtSM2.Text = ((Convert.ToDouble(txtScheme2.Text) - Convert.ToDouble(txtCostFL.Text)) / Convert.ToDouble(txtCostFL.Text)) * 100
            txtLSCH2.Text = Format(Convert.ToDouble(txtCostLoose.Text) + Convert.ToDouble(txtCostLoose.Text) * (Convert.ToDouble(txtSM2.Text) / 100), "#,##0.00")
        Catch ex As Exception

        End Try


    End Sub
    Private Sub MARKUP3()

        Try
            ' Works back the scheme 3 percentage from txtScheme3 and txtCostFL, then rebuilds
            ' txtLSCH3 from it.
            txtSM3.Text = ((Convert.ToDouble(txtScheme3.Text) - Convert.ToDouble(txtCostFL.Text)) / Convert.ToDouble(txtCostFL.Text)) * 100
            txtLSCH3.Text = Format(Convert.ToDouble(txtCostLoose.Text) + Convert.ToDouble(txtCostLoose.Text) * (Convert.ToDouble(txtSM3.Text) / 100), "#,##0.00")
        Catch ex As Exception

        End Try


    End Sub
    Private Sub MARKUP4()

        Try
            ' Works back the scheme 4 percentage from txtScheme4 and txtCostFL, then rebuilds
            ' txtLSCH4 from it.
            txtSM4.Text = ((Convert.ToDouble(txtScheme4.Text) - Convert.ToDouble(txtCostFL.Text)) / Convert.ToDouble(txtCostFL.Text)) * 100
            txtLSCH4.Text = Format(Convert.ToDouble(txtCostLoose.Text) + Convert.ToDouble(txtCostLoose.Text) * (Convert.ToDouble(txtSM4.Text) / 100), "#,##0.00")
        Catch ex As Exception

        End Try


    End Sub
    Private Sub txtSM2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSM2.KeyDown
        ' Mirrors txtSM1_KeyDown for scheme 2. Up returns to txtLSCH1, the last box of the
        ' previous scheme.
        If e.KeyCode = Keys.Enter Then

            If txtSM2.Text = "" Then
                'zero value for null
                txtSM2.Text = "0"
                txtScheme2.Text = "0"
                txtLSCH2.Text = "0"
            Else
                'INPUTING MARKUP VALUES
                SCHEME2()
                txtScheme2.Focus()
            End If

        ElseIf e.KeyCode = Keys.Up Then
            txtLSCH1.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            txtScheme2.Focus()
        End If


    End Sub
    Private Sub txtSM3_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSM3.KeyDown
        ' Mirrors txtSM1_KeyDown for scheme 3. Up returns to txtLSCH2.
        If e.KeyCode = Keys.Enter Then

            If txtSM3.Text = "" Then
                'zero value for null
                txtSM3.Text = "0"
                txtScheme3.Text = "0"
                txtLSCH3.Text = "0"
            Else
                'INPUTING MARKUP VALUES
                SCHEME3()
                txtScheme3.Focus()
            End If

        ElseIf e.KeyCode = Keys.Up Then
            txtLSCH2.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            txtScheme3.Focus()
        End If


    End Sub
    Private Sub txtSM4_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSM4.KeyDown
        ' Mirrors txtSM1_KeyDown for scheme 4. Up returns to txtLSCH3.
        If e.KeyCode = Keys.Enter Then

            If txtSM4.Text = "" Then
                'zero value for null
                txtSM4.Text = "0"
                txtScheme4.Text = "0"
                txtLSCH4.Text = "0"
            Else
                'INPUTING MARKUP VALUES
                SCHEME4()
                txtScheme4.Focus()
            End If

        ElseIf e.KeyCode = Keys.Up Then
            txtLSCH3.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            txtScheme4.Focus()
        End If


    End Sub

    Private Sub txtScheme2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtScheme2.KeyDown
        ' Mirrors txtScheme1_KeyDown, with MARKUP2 working the percentage back from the entered
        ' price.
        If e.KeyCode = Keys.Down Then
            txtLSCH2.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            txtSM2.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            If txtScheme2.Text = "" Or txtScheme2.Text = "0" Then
                'zero value for null
                txtScheme2.Text = "0"
                txtLSCH2.Text = "0"
                txtSM2.Text = "0"
            Else
                'INPUTING MARKUP VALUE
                MARKUP2()
                txtLSCH2.Focus()
            End If

        End If


    End Sub

    Private Sub txtScheme3_KeyDown(sender As Object, e As KeyEventArgs) Handles txtScheme3.KeyDown
        ' Mirrors txtScheme1_KeyDown, with MARKUP3 working the percentage back from the entered
        ' price.
        If e.KeyCode = Keys.Down Then
            txtLSCH3.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            txtSM3.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            If txtScheme3.Text = "" Or txtScheme3.Text = "0" Then
                'zero value for null
                txtScheme3.Text = "0"
                txtLSCH3.Text = "0"
                txtSM3.Text = "0"
            Else
                'INPUTING MARKUP VALUE
                MARKUP3()
                txtLSCH3.Focus()
            End If

        End If

    End Sub

    Private Sub txtScheme4_KeyDown(sender As Object, e As KeyEventArgs) Handles txtScheme4.KeyDown
        ' Mirrors txtScheme1_KeyDown, with MARKUP4 working the percentage back from the entered
        ' price.
        If e.KeyCode = Keys.Down Then
            txtLSCH4.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            txtSM4.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            If txtScheme4.Text = "" Or txtScheme4.Text = "0" Then
                'zero value for null
                txtScheme4.Text = "0"
                txtLSCH4.Text = "0"
                txtSM4.Text = "0"
            Else
                'INPUTING MARKUP VALUE
                MARKUP4()
                txtLSCH4.Focus()
            End If
        End If
    End Sub

    Private Sub txtSM_LostFocus(sender As Object, e As EventArgs) Handles txtSM1.LostFocus, txtSM2.LostFocus, txtSM3.LostFocus, txtSM4.LostFocus, txtScheme1.LostFocus, txtScheme2.LostFocus, txtScheme3.LostFocus, txtScheme4.LostFocus
        ' One handler covers the four percentage boxes and the four scheme price boxes. The sender
        ' is passed on as the TextBox to fill. The LSCH boxes are not in this list.
        ZeroOnLooseFocus(sender)
    End Sub

#End Region

#Region "NUMBERS AND MOVES"
    ''' <summary>
    ''' A box left empty reads 0, so Save and Update1 can pass it through CDbl.
    ''' </summary>
    Private Sub ZeroOnLooseFocus(ByVal tb As TextBox)
        ' The text is trimmed first, so a box holding only spaces also becomes "0".
        If tb.Text.Trim = "" Then
            tb.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Digits, control keys and one decimal point, as in the cost boxes.
    ''' </summary>
    Private Sub Amount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSM1.KeyPress, txtSM2.KeyPress, txtSM3.KeyPress, txtSM4.KeyPress, txtScheme1.KeyPress, txtScheme2.KeyPress, txtScheme3.KeyPress, txtScheme4.KeyPress, txtLSCH1.KeyPress, txtLSCH2.KeyPress, txtLSCH3.KeyPress, txtLSCH4.KeyPress, txtBuffer.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf e.KeyChar = "."c Then
            ' Setting Handled to True drops the keystroke, so a second decimal point never reaches
            ' the box. Text is read late-bound from the sender because this one handler serves
            ' thirteen boxes.
            e.Handled = sender.Text.Contains(".")
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter and Down move to the next box, Up to the previous one.
    ''' </summary>
    Private Sub MoveOnKey(ByVal e As KeyEventArgs, ByVal previous As Control, ByVal nextBox As Control)
        ' Enter and Down are treated the same, which lets either key step forward through the
        ' chain below.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            nextBox.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            previous.Focus()
        End If
    End Sub

    Private Sub txtDescription_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescription.KeyDown
        ' The forward chain runs from the description to txtCCode and through the coded and cost
        ' boxes. It then goes through each scheme's percentage, price and LSCH boxes, and on to
        ' the barcode, supplier and buffer boxes.
        MoveOnKey(e, txtPCode, txtCCode)
    End Sub

    Private Sub txtLSCH1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLSCH1.KeyDown
        MoveOnKey(e, txtScheme1, txtSM2)
    End Sub

    Private Sub txtLSCH2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLSCH2.KeyDown
        MoveOnKey(e, txtScheme2, txtSM3)
    End Sub

    Private Sub txtLSCH3_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLSCH3.KeyDown
        MoveOnKey(e, txtScheme3, txtSM4)
    End Sub

    Private Sub txtLSCH4_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLSCH4.KeyDown
        ' The last LSCH box leaves the markup section and hands focus to txtBarcode.
        MoveOnKey(e, txtScheme4, txtBarcode)
    End Sub

    Private Sub txtBarcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBarcode.KeyDown
        MoveOnKey(e, txtLSCH4, txtBarcodePcs)
    End Sub

    Private Sub txtBarcodePcs_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBarcodePcs.KeyDown
        MoveOnKey(e, txtBarcode, txtSupplierPcode)
    End Sub

    Private Sub txtSupplierPcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSupplierPcode.KeyDown
        MoveOnKey(e, txtBarcodePcs, txtSupplierPname)
    End Sub

    Private Sub txtSupplierPname_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSupplierPname.KeyDown
        MoveOnKey(e, txtSupplierPcode, txtBuffer)
    End Sub

    Private Sub txtBuffer_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBuffer.KeyDown
        ' The buffer box ends the chain by moving focus to Button1.
        MoveOnKey(e, txtSupplierPname, Button1)
    End Sub

    Private Sub txtGood_KeyDown(sender As Object, e As KeyEventArgs) Handles txtGood.KeyDown
        ' No handler in the chain above moves focus into txtGood or txtBad. From here, Up goes to
        ' txtBarcode, and Down from txtBad goes to txtBarcodePcs.
        MoveOnKey(e, txtBarcode, txtBad)
    End Sub

    Private Sub txtBad_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBad.KeyDown
        MoveOnKey(e, txtGood, txtBarcodePcs)
    End Sub
#End Region

End Class
