''' <summary>
''' A form, opened inside the main window, that looks up a product by its code and edits that
''' product's case and piece barcodes. Pressing Enter or Down in the code box checks that the code
''' exists in the PRODUCT table, then fills the detail boxes from the dao lookup. The save button
''' checks the code again, then sends the code and both barcodes, trimmed and upper-cased, to the
''' dao. One dao instance serves both reading and writing.
''' </summary>
Public Class frmBarcodeUpdate

    Private dao As ProductDao2 = New ProductDao2()

    Private Sub frmBarcodeUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = My.Forms.frmMain
    End Sub

    Private Sub txtPcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPcode.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If txtPcode.Text = "" Then
                txtPcode.Focus()
                Exit Sub
            End If
            ' An unknown code clears the detail boxes, so no barcodes from an earlier product stay
            ' on screen.
            If recordexist(txtPcode.Text.ToString.ToUpper.Trim, "PRODUCT", "PCODE") = False Then
                MsgBox("Product code not found", MsgBoxStyle.Exclamation)
                blank()
                Exit Sub
            End If
            loadProduct(txtPcode.Text.ToString.Trim)
            ' After a successful lookup, focus moves to the case barcode box so it can be edited
            ' next.
            txtCase.Focus()

        End If
    End Sub


    Private Sub loadProduct(pcode As String)

        Dim dt = dao.getProduct(pcode)
        If dt.Rows.Count > 0 Then
            populateProduct(dt)
        Else
            blank()
        End If


    End Sub

    Private Sub blank()

        txtDescription.Text = ""
        txtSpcode.Text = ""
        txtSPname.Text = ""
        txtCase.Text = ""
        txtPcs.Text = ""

    End Sub

    Private Sub populateProduct(dt As DataTable)
        If dt.Rows.Count > 0 Then
            txtPcode.Text = dt.Rows(0).Item("PCODE")
            txtDescription.Text = dt.Rows(0).Item("PNAME")
            txtSpcode.Text = dt.Rows(0).Item("SPCODE")
            txtSPname.Text = dt.Rows(0).Item("SPNAME")
            ' Only the first row is used, and ToString turns a null barcode column into an empty
            ' box.
            txtCase.Text = dt.Rows(0).Item("BARCODE").ToString.Trim
            txtPcs.Text = dt.Rows(0).Item("BARCODE_PCS").ToString.Trim
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The code is checked again on save because the box may have been edited after the lookup.
        If recordexist(txtPcode.Text.ToString.ToUpper.Trim, "PRODUCT", "PCODE") = False Then
            MsgBox("Invalid product code", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        updateProduct()

    End Sub

    Private Sub updateProduct()
        Try
            dao.updateBarcode(txtPcode.Text.Trim.ToUpper, txtCase.Text.Trim.ToUpper, txtPcs.Text.Trim.ToUpper)
            MsgBox("Product updated", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Unable to update product. " & ex.Message)
        End Try
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub
End Class
