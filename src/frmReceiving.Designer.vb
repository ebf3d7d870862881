<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmReceiving
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.date1 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboLocation = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSupplierCode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSupplierName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTerm = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtExtDoc = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSONo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtSODate = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPONo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dtPODate = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtBarcodeInput = New System.Windows.Forms.TextBox()
        Me.btnScan = New System.Windows.Forms.Button()
        Me.data = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        CType(Me.data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Receiving No"
        Me.Label1.TabIndex = 0
        '
        'txtNo
        '
        Me.txtNo.Location = New System.Drawing.Point(92, 12)
        Me.txtNo.Name = "txtNo"
        Me.txtNo.Size = New System.Drawing.Size(110, 20)
        Me.txtNo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(217, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Date"
        Me.Label2.TabIndex = 2
        '
        'date1
        '
        Me.date1.CustomFormat = "MM/dd/yyyy"
        Me.date1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.date1.Location = New System.Drawing.Point(262, 12)
        Me.date1.Name = "date1"
        Me.date1.Size = New System.Drawing.Size(100, 20)
        Me.date1.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(377, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Type"
        Me.Label3.TabIndex = 4
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Location = New System.Drawing.Point(417, 12)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(70, 20)
        Me.cboType.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(502, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Location"
        Me.Label4.TabIndex = 6
        '
        'cboLocation
        '
        Me.cboLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocation.Location = New System.Drawing.Point(562, 12)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(110, 20)
        Me.cboLocation.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Supplier"
        Me.Label5.TabIndex = 8
        '
        'txtSupplierCode
        '
        Me.txtSupplierCode.Location = New System.Drawing.Point(92, 40)
        Me.txtSupplierCode.Name = "txtSupplierCode"
        Me.txtSupplierCode.Size = New System.Drawing.Size(110, 20)
        Me.txtSupplierCode.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(217, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Name"
        Me.Label6.TabIndex = 10
        '
        'txtSupplierName
        '
        Me.txtSupplierName.Location = New System.Drawing.Point(262, 40)
        Me.txtSupplierName.Name = "txtSupplierName"
        Me.txtSupplierName.Size = New System.Drawing.Size(230, 20)
        Me.txtSupplierName.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(507, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Term"
        Me.Label7.TabIndex = 12
        '
        'txtTerm
        '
        Me.txtTerm.Location = New System.Drawing.Point(547, 40)
        Me.txtTerm.Name = "txtTerm"
        Me.txtTerm.Size = New System.Drawing.Size(110, 20)
        Me.txtTerm.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Address"
        Me.Label8.TabIndex = 14
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(92, 68)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(390, 20)
        Me.txtAddress.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(497, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Ext Doc"
        Me.Label9.TabIndex = 16
        '
        'txtExtDoc
        '
        Me.txtExtDoc.Location = New System.Drawing.Point(557, 68)
        Me.txtExtDoc.Name = "txtExtDoc"
        Me.txtExtDoc.Size = New System.Drawing.Size(110, 20)
        Me.txtExtDoc.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 99)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "SO No"
        Me.Label10.TabIndex = 18
        '
        'txtSONo
        '
        Me.txtSONo.Location = New System.Drawing.Point(92, 96)
        Me.txtSONo.Name = "txtSONo"
        Me.txtSONo.Size = New System.Drawing.Size(110, 20)
        Me.txtSONo.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(217, 99)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "SO Date"
        Me.Label11.TabIndex = 20
        '
        'dtSODate
        '
        Me.dtSODate.CustomFormat = "MM/dd/yyyy"
        Me.dtSODate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSODate.Location = New System.Drawing.Point(272, 96)
        Me.dtSODate.Name = "dtSODate"
        Me.dtSODate.Size = New System.Drawing.Size(100, 20)
        Me.dtSODate.TabIndex = 21
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(387, 99)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "PO No"
        Me.Label12.TabIndex = 22
        '
        'txtPONo
        '
        Me.txtPONo.Location = New System.Drawing.Point(437, 96)
        Me.txtPONo.Name = "txtPONo"
        Me.txtPONo.Size = New System.Drawing.Size(80, 20)
        Me.txtPONo.TabIndex = 23
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(532, 99)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "PO Date"
        Me.Label13.TabIndex = 24
        '
        'dtPODate
        '
        Me.dtPODate.CustomFormat = "MM/dd/yyyy"
        Me.dtPODate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPODate.Location = New System.Drawing.Point(587, 96)
        Me.dtPODate.Name = "dtPODate"
        Me.dtPODate.Size = New System.Drawing.Size(100, 20)
        Me.dtPODate.TabIndex = 25
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 127)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Barcode"
        Me.Label14.TabIndex = 26
        '
        'txtBarcodeInput
        '
        Me.txtBarcodeInput.Location = New System.Drawing.Point(92, 124)
        Me.txtBarcodeInput.Name = "txtBarcodeInput"
        Me.txtBarcodeInput.Size = New System.Drawing.Size(110, 20)
        Me.txtBarcodeInput.TabIndex = 27
        '
        'btnScan
        '
        Me.btnScan.Location = New System.Drawing.Point(217, 122)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(120, 24)
        Me.btnScan.Text = "S&tart Scanning"
        Me.btnScan.UseVisualStyleBackColor = True
        Me.btnScan.TabIndex = 28
        '
        'data
        '
        Me.data.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.data.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.data.AllowUserToAddRows = False
        Me.data.AllowUserToDeleteRows = False
        Me.data.Location = New System.Drawing.Point(12, 157)
        Me.data.Name = "data"
        Me.data.Size = New System.Drawing.Size(676, 278)
        Me.data.TabIndex = 29
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(12, 445)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(94, 26)
        Me.Button1.Text = "&New"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.TabIndex = 30
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(112, 445)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(94, 26)
        Me.Button2.Text = "&Save"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.TabIndex = 31
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(212, 445)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(94, 26)
        Me.Button3.Text = "&Post"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.TabIndex = 32
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.Location = New System.Drawing.Point(312, 445)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(94, 26)
        Me.Button4.Text = "&List"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.TabIndex = 33
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button5.Location = New System.Drawing.Point(412, 445)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(94, 26)
        Me.Button5.Text = "E&xit"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.TabIndex = 34
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(525, 451)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Total"
        Me.Label15.TabIndex = 35
        '
        'txtTotal
        '
        Me.txtTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Location = New System.Drawing.Point(568, 448)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(120, 20)
        Me.txtTotal.TabIndex = 36
        '
        'frmReceiving
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 480)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.data)
        Me.Controls.Add(Me.btnScan)
        Me.Controls.Add(Me.txtBarcodeInput)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.dtPODate)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtPONo)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.dtSODate)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtSONo)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtExtDoc)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtTerm)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtSupplierName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtSupplierCode)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboLocation)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.date1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNo)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmReceiving"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Delivery Receiving"
        CType(Me.data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtNo As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents date1 As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents cboType As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cboLocation As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtSupplierCode As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtSupplierName As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtTerm As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtAddress As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtExtDoc As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtSONo As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents dtSODate As DateTimePicker
    Friend WithEvents Label12 As Label
    Friend WithEvents txtPONo As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents dtPODate As DateTimePicker
    Friend WithEvents Label14 As Label
    Friend WithEvents txtBarcodeInput As TextBox
    Friend WithEvents btnScan As Button
    Friend WithEvents data As DataGridView
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Label15 As Label
    Friend WithEvents txtTotal As TextBox
End Class
