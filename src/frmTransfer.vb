''' <summary>
''' Product transfer between databases: exports a supplier's products to an XML file and imports
''' such a file here (new codes are added, existing codes updated).
''' </summary>
Public Class frmTransfer

    ''' <summary>
    ''' The supplier box shows SPCODE and uses it as the value too, and export later reads
    ''' cboSupplier.Text, so whatever code the box shows or holds as typed text is the one exported.
    ''' If the list fails to load, the message is shown and the box stays empty.
    ''' </summary>
    Private Sub frmTransfer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        Try
            Dim dao As New SupplierDao
            With cboSupplier
                .DataSource = dao.getSupplierList
                .DisplayMember = "SPCODE"
                .ValueMember = "SPCODE"
            End With
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim dialog As New FolderBrowserDialog
        If dialog.ShowDialog = DialogResult.OK Then
            txtDestination.Text = dialog.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Both boxes must be non-blank before any product is read. The export file is named from the
    ''' folder and the upper-cased supplier code: folder C:\out and supplier "abc" give
    ''' C:\out\PRODUCT_ABC.xml.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If cboSupplier.Text.Trim = "" Then
            MsgBox("Supplier is required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If txtDestination.Text.Trim = "" Then
            MsgBox("Destination folder is required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim item As New TransferProduct
        item.generateExportDatatable(4, cboSupplier.Text.Trim, "")
        ' The table has to be filled before this count is read; an empty result stops here, before
        ' any file name is set or anything is written.
        If item.getDataTable.Rows.Count = 0 Then
            MsgBox("No product to export", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        item.setExportFileName(IO.Path.Combine(txtDestination.Text.Trim, "PRODUCT_" & cboSupplier.Text.Trim.ToUpper & ".xml"))
        Dim transfer As New BTransferData
        ' The item must be handed to BTransferData before runSerialize, which writes it to the
        ' given path and reports success as a Boolean that picks the message.
        transfer.setTranferableItem(item)
        If transfer.runSerialize(item.getExportFileName) Then
            MsgBox(item.getDataTable.Rows.Count & " product(s) exported to " & item.getExportFileName)
        Else
            MsgBox("Unable to write " & item.getExportFileName, MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim dialog As New OpenFileDialog
        dialog.Filter = "XML files (*.xml)|*.xml"
        If dialog.ShowDialog = DialogResult.OK Then
            txtBrowse.Text = dialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' The chosen file must exist. It is read back into a DataTable through the same
    ''' TransferProduct item, and runImportData runs only when that table has rows, so an empty file
    ''' ends with no message. Only runImportData sits inside the Try.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If Not IO.File.Exists(txtBrowse.Text.Trim) Then
            MsgBox("File not found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim item As New TransferProduct
        item.setImportFileName(txtBrowse.Text.Trim)
        Dim transfer As New BTransferData
        transfer.setTranferableItem(item)
        Dim dt As DataTable = transfer.runDeSerialize(item.getImportFileName)
        If dt.Rows.Count > 0 Then
            Try
                item.runImportData(dt)
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub
End Class
