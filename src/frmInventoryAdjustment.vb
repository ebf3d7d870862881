' Adjusts a product's good and bad stock quantities by a signed amount. Enter, Down or Tab in the
' code box looks the product up through ProductDao2 and fills the form. Typing in either
' adjustment box recomputes the new totals as current stock plus adjustment. Saving requires that
' the code in the box matches the last loaded product (loadedPcode), so a lookup must come first.
' A successful save writes through InventoryDao and then clears the form.
Imports System.Data.SQLite
Public Class frmInventoryAdjustment

    Dim dao As New ProductDao2

    ''' <summary>
    ''' Supplier code from the loaded row's SPCODE column, passed to addAdjustment on save and
    ''' emptied by blank().
    ''' </summary>
    Dim spcode As String = ""

    ''' <summary>
    ''' Product code of the product last loaded; blank() empties it.
    ''' </summary>
    Dim loadedPcode As String = ""

    Private Sub frmInventoryAdjustment_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' A code with no matching row clears everything, including loadedPcode, so saving is refused
    ''' until a valid product is loaded.
    ''' </summary>
    Private Sub loadProduct()
        Dim dt As DataTable = dao.getProduct(txtPcode.Text.Trim)
        If dt.Rows.Count > 0 Then
            populateProduct(dt)
            computeBalance()
        Else
            blank()
        End If
    End Sub

    ''' <summary>
    ''' The stock boxes are zeroed before the adjustment boxes, so any TextChanged recompute raised
    ''' by those assignments parses numbers rather than old text.
    ''' </summary>
    Private Sub blank()
        txtDescription.Text = ""
        txtSupplier.Text = ""

        txtGood.Text = Format(0, "#,##0.00")
        txtBad.Text = Format(0, "#,##0.00")
        txtAdjGood.Text = Format(0, "#,##0.00")
        txtAdjBad.Text = Format(0, "#,##0.00")
        txtNewGood.Text = Format(0, "#,##0.00")
        txtNewBad.Text = Format(0, "#,##0.00")
        spcode = ""
        loadedPcode = ""
        txtJustification.Text = ""
    End Sub

    ''' <summary>
    ''' Only the first row is used; PCODE is written back into the box, so the displayed code takes
    ''' the stored form.
    ''' </summary>
    Private Sub populateProduct(ByVal dt As DataTable)
        If dt.Rows.Count > 0 Then
            txtPcode.Text = dt.Rows(0)("PCODE")
            txtDescription.Text = dt.Rows(0)("PNAME")
            txtSupplier.Text = dt.Rows(0)("SPNAME")

            txtGood.Text = Format(dt.Rows(0)("GOOD STOCK"), "#,##0.00")
            txtBad.Text = Format(dt.Rows(0)("BAD STOCK"), "#,##0.00")
            txtAdjGood.Text = Format(0, "#,##0.00")
            txtAdjBad.Text = Format(0, "#,##0.00")
            txtNewGood.Text = Format(0, "#,##0.00")
            txtNewBad.Text = Format(0, "#,##0.00")
            spcode = dt.Rows(0)("SPCODE")
            loadedPcode = txtPcode.Text.Trim
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub txtPcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPcode.KeyDown
        ' Tab is also checked here, so leaving the box by any of these three keys loads the
        ' product.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Tab Then
            loadProduct()
        End If
    End Sub


    ''' <summary>
    ''' Allows digits and control keys such as Backspace, plus at most one '.' and one '-' anywhere
    ''' in the text; every other character is dropped.
    ''' </summary>
    Private Sub txtAdjGood_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAdjGood.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf e.KeyChar = "." Then
            If txtAdjGood.Text.Contains(".") Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        ElseIf e.KeyChar = "-" Then
            If txtAdjGood.Text.Contains("-") Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as txtAdjGood_KeyPress, applied to the bad-stock adjustment.
    ''' </summary>
    Private Sub txtAdjBad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAdjBad.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf e.KeyChar = "." Then
            If txtAdjBad.Text.Contains(".") Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        ElseIf e.KeyChar = "-" Then
            If txtAdjBad.Text.Contains("-") Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtAdjGood_TextChanged(sender As Object, e As EventArgs) Handles txtAdjGood.TextChanged
        computeBalance()
    End Sub

    Private Sub txtAdjBad_TextChanged(sender As Object, e As EventArgs) Handles txtAdjBad.TextChanged
        computeBalance()
    End Sub

    ''' <summary>
    ''' New stock is current stock plus the signed adjustment, e.g. good "1,250.00" with adjustment
    ''' "-50" gives 1,200.00. Adjustments use Val, so partial input such as "-" or "." counts as 0.
    ''' </summary>
    Private Sub computeBalance()
        Dim good As Double = 0
        Dim bad As Double = 0
        Dim adjgood As Double = 0
        Dim adjbad As Double = 0
        Dim goodtotal As Double = 0
        Dim badtotal As Double = 0

        ' An empty box becomes "0" so that Double.Parse does not throw on it.
        If String.IsNullOrEmpty(txtGood.Text.Trim) Then
            txtGood.Text = "0"
        End If

        If String.IsNullOrEmpty(txtBad.Text.Trim) Then
            txtBad.Text = "0"
        End If

        good = Double.Parse(txtGood.Text.Trim)
        bad = Double.Parse(txtBad.Text.Trim)

        adjgood = Val(txtAdjGood.Text.Trim)
        adjbad = Val(txtAdjBad.Text.Trim)

        goodtotal = good + adjgood
        badtotal = bad + adjbad

        txtNewGood.Text = Format(goodtotal, "#,##0.00")
        txtNewBad.Text = Format(badtotal, "#,##0.00")
    End Sub

    ''' <summary>
    ''' The checks run in order: the code exists in PRODUCT, it matches the loaded code ignoring
    ''' case, at least one adjustment is nonzero, a justification is given, and the user has
    ''' permission.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Not recordexist(txtPcode.Text.Trim, "PRODUCT", "PCODE") Then
            MsgBox("Invalid product code", vbExclamation)
        ElseIf txtPcode.Text.Trim.ToUpper <> loadedPcode.ToUpper Then
            MsgBox("Press Enter to load the product code first", vbExclamation)
        ElseIf Val(txtAdjGood.Text.Trim) = 0 And Val(txtAdjBad.Text.Trim) = 0 Then
            MsgBox("Invalid adjustment quantity", vbExclamation)
        ElseIf String.IsNullOrEmpty(txtJustification.Text.Trim) Then
            MsgBox("Justification is required", vbExclamation)
        Else
            Dim udao As New UserDao
            If udao.canAdjustInvoice Then
                saveAdjustment()
            Else
                MsgBox("Sorry, you don't have permission to adjust inventory.", vbExclamation)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Code and description are saved in upper case, and adjustments are saved as signed deltas. On
    ''' failure the message is shown and the form keeps its values, so the user can retry.
    ''' </summary>
    Private Sub saveAdjustment()
        Try
            ' This local InventoryDao hides the form's ProductDao2 field within this method.
            Dim dao As New InventoryDao
            dao.addAdjustment(txtPcode.Text.Trim.ToUpper, txtDescription.Text.Trim.ToUpper, spcode, Val(txtAdjGood.Text.Trim), Val(txtAdjBad.Text.Trim))
            MsgBox("Record save", vbInformation)
            blank()
            txtPcode.Focus()
        Catch ex As Exception
            MsgBox("Problem saving adjustment." + ex.Message, vbExclamation)
        End Try
    End Sub
End Class
