' Drives the product transfer tab: on load it creates one shared transferProduct and fills the
' supplier filter, and the export and import buttons each hand that same object to a new
' BTransferData. Export turns the radio buttons into a filter id and file-name label, checks the
' supplier and destination folder, has transferProduct build its table, and writes XML only when
' rows come back. Import checks that the chosen file exists, deserializes it, and passes a table
' with rows back to transferProduct. Load must run first, since both buttons read transferProduct.
Partial Public Class frmProduct
    Inherits System.Windows.Forms.Form

    Private Sub frmProduct_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        initializedTransferCompoment()
    End Sub

#Region "TRANSFER"
    ''' <summary>
    ''' Fills the supplier filter. Only the Syvanex (XML) format is written, and no table ties a
    ''' product to a company, so Excel and Per Company are not offered.
    ''' </summary>
    Private Sub initializedTransferCompoment()
        transferProduct = New TransferProduct
        rbSyvanex.Checked = True
        rbExcel.Enabled = False
        rbCompany.Enabled = False
        cboCompany.Enabled = False
        Try
            With cboSupplier
                .DataSource = New SupplierDao().getSupplierList
                .DisplayMember = "SPCODE"
                .ValueMember = "SPCODE"
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
        ' Set last because filling and clearing cboSupplier can raise SelectedIndexChanged, which
        ' checks rbSupplier; this puts All back as the default.
        rbAll.Checked = True
    End Sub

    ''' <summary>
    ''' Picking from either combo box checks its radio button, so the export filter follows the
    ''' combo the user last touched.
    ''' </summary>
    Private Sub cboSupplier_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSupplier.SelectedIndexChanged, cboCompany.SelectedIndexChanged
        If sender Is cboSupplier Then
            rbSupplier.Checked = True
        Else
            rbCompany.Checked = True
        End If
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim dialog As New FolderBrowserDialog
        If dialog.ShowDialog = DialogResult.OK Then
            txtDestination.Text = dialog.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' The filter gives GetProductToExport its id: 1 all, 2 active, 3 in-active, 4 one supplier.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim id As Integer = 1
        Dim name As String = "ALL"
        If rbAllActive.Checked Then
            id = 2
            name = "ACTIVE"
        ElseIf rbAllInActive.Checked Then
            id = 3
            name = "INACTIVE"
        ElseIf rbSupplier.Checked Then
            ' The supplier check comes before the folder check, so a missing supplier is reported
            ' first.
            If cboSupplier.Text.Trim = "" Then
                MsgBox("Supplier is required", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            id = 4
            ' Example: supplier "abc " gives the label ABC and the file PRODUCT_ABC.xml.
            name = cboSupplier.Text.Trim.ToUpper
        End If
        If txtDestination.Text.Trim = "" Then
            MsgBox("Destination folder is required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        transferProduct.generateExportDatatable(id, cboSupplier.Text, "")
        ' An empty result stops before any file is written.
        If transferProduct.getDataTable.Rows.Count = 0 Then
            MsgBox("No product to export", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        transferProduct.setExportFileName(IO.Path.Combine(txtDestination.Text.Trim, "PRODUCT_" & name & ".xml"))
        Dim transfer As New BTransferData
        transfer.setTranferableItem(transferProduct)
        ' The Boolean from runSerialize picks the success or failure message.
        If transfer.runSerialize(transferProduct.getExportFileName) Then
            MsgBox(transferProduct.getDataTable.Rows.Count & " product(s) exported to " & transferProduct.getExportFileName)
        Else
            MsgBox("Unable to write " & transferProduct.getExportFileName, MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim dialog As New OpenFileDialog
        dialog.Filter = "XML files (*.xml)|*.xml"
        If dialog.ShowDialog = DialogResult.OK Then
            txtBrowse.Text = dialog.FileName
        End If
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If Not IO.File.Exists(txtBrowse.Text.Trim) Then
            MsgBox("File not found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        transferProduct.setImportFileName(txtBrowse.Text.Trim)
        Dim transfer As New BTransferData
        transfer.setTranferableItem(transferProduct)
        Dim dt As DataTable = transfer.runDeSerialize(transferProduct.getImportFileName)
        ' Only a table with rows reaches runImportData, and its exceptions are shown in a message
        ' box.
        If dt.Rows.Count > 0 Then
            Try
                transferProduct.runImportData(dt)
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub
#End Region
End Class
