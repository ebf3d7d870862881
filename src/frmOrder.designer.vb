Partial Class frmOrder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnScan = New System.Windows.Forms.Button()
        Me.txtBarcodeInput = New System.Windows.Forms.TextBox()
        Me.txtPS = New System.Windows.Forms.NumericUpDown()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDisc3 = New System.Windows.Forms.TextBox()
        Me.txtDisc2 = New System.Windows.Forms.TextBox()
        Me.txtDisc1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSMName = New System.Windows.Forms.TextBox()
        Me.txtSMCode = New System.Windows.Forms.TextBox()
        Me.cboTerm = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtInvDate = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCP = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCustomer = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCustCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cboLocation = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtdate2 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtusername = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtuserid = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtno2 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.OrderDataGridView = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.txtCount = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSale = New System.Windows.Forms.TextBox()
        Me.txtDisc = New System.Windows.Forms.TextBox()
        Me.txtNet = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtPickName10 = New System.Windows.Forms.TextBox()
        Me.txtPick6 = New System.Windows.Forms.TextBox()
        Me.txtPick10 = New System.Windows.Forms.TextBox()
        Me.txtPickName6 = New System.Windows.Forms.TextBox()
        Me.txtPickName9 = New System.Windows.Forms.TextBox()
        Me.txtPick7 = New System.Windows.Forms.TextBox()
        Me.txtPick9 = New System.Windows.Forms.TextBox()
        Me.txtPickName7 = New System.Windows.Forms.TextBox()
        Me.txtPickName8 = New System.Windows.Forms.TextBox()
        Me.txtPick8 = New System.Windows.Forms.TextBox()
        Me.txtPickName5 = New System.Windows.Forms.TextBox()
        Me.txtPick1 = New System.Windows.Forms.TextBox()
        Me.txtPick5 = New System.Windows.Forms.TextBox()
        Me.txtPickName1 = New System.Windows.Forms.TextBox()
        Me.txtPickName4 = New System.Windows.Forms.TextBox()
        Me.txtPick2 = New System.Windows.Forms.TextBox()
        Me.txtPick4 = New System.Windows.Forms.TextBox()
        Me.txtPickName2 = New System.Windows.Forms.TextBox()
        Me.txtPickName3 = New System.Windows.Forms.TextBox()
        Me.txtPick3 = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.txtCheckName10 = New System.Windows.Forms.TextBox()
        Me.txtCheck8 = New System.Windows.Forms.TextBox()
        Me.txtCheck10 = New System.Windows.Forms.TextBox()
        Me.txtCheckName8 = New System.Windows.Forms.TextBox()
        Me.txtCheck9 = New System.Windows.Forms.TextBox()
        Me.txtCheckName9 = New System.Windows.Forms.TextBox()
        Me.txtCheckName7 = New System.Windows.Forms.TextBox()
        Me.txtCheck7 = New System.Windows.Forms.TextBox()
        Me.txtCheckName6 = New System.Windows.Forms.TextBox()
        Me.txtCheck4 = New System.Windows.Forms.TextBox()
        Me.txtCheck6 = New System.Windows.Forms.TextBox()
        Me.txtCheckName4 = New System.Windows.Forms.TextBox()
        Me.txtCheck5 = New System.Windows.Forms.TextBox()
        Me.txtCheckName5 = New System.Windows.Forms.TextBox()
        Me.txtCheckName3 = New System.Windows.Forms.TextBox()
        Me.txtCheck1 = New System.Windows.Forms.TextBox()
        Me.txtCheck3 = New System.Windows.Forms.TextBox()
        Me.txtCheckName1 = New System.Windows.Forms.TextBox()
        Me.txtCheck2 = New System.Windows.Forms.TextBox()
        Me.txtCheckName2 = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.txtAudit1 = New System.Windows.Forms.TextBox()
        Me.txtAuditName1 = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.txtPS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.OrderDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(944, 142)
        Me.Panel1.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(944, 142)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnScan)
        Me.TabPage1.Controls.Add(Me.txtBarcodeInput)
        Me.TabPage1.Controls.Add(Me.txtPS)
        Me.TabPage1.Controls.Add(Me.txtStatus)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.txtDisc3)
        Me.TabPage1.Controls.Add(Me.txtDisc2)
        Me.TabPage1.Controls.Add(Me.txtDisc1)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtSMName)
        Me.TabPage1.Controls.Add(Me.txtSMCode)
        Me.TabPage1.Controls.Add(Me.cboTerm)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.txtInvDate)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtAddress)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtCP)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtCustomer)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtCustCode)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtInvoiceNo)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(936, 116)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnScan
        '
        Me.btnScan.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScan.ForeColor = System.Drawing.Color.Red
        Me.btnScan.Location = New System.Drawing.Point(787, 25)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(143, 88)
        Me.btnScan.TabIndex = 25
        Me.btnScan.Text = "S&tart Scanning"
        Me.btnScan.UseVisualStyleBackColor = True
        '
        'txtBarcodeInput
        '
        Me.txtBarcodeInput.Location = New System.Drawing.Point(787, 4)
        Me.txtBarcodeInput.Name = "txtBarcodeInput"
        Me.txtBarcodeInput.Size = New System.Drawing.Size(143, 20)
        Me.txtBarcodeInput.TabIndex = 24
        '
        'txtPS
        '
        Me.txtPS.BackColor = System.Drawing.Color.White
        Me.txtPS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPS.Location = New System.Drawing.Point(726, 47)
        Me.txtPS.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.txtPS.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPS.Name = "txtPS"
        Me.txtPS.Size = New System.Drawing.Size(50, 21)
        Me.txtPS.TabIndex = 15
        Me.txtPS.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtStatus
        '
        Me.txtStatus.BackColor = System.Drawing.Color.White
        Me.txtStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStatus.Enabled = False
        Me.txtStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(496, 91)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(280, 21)
        Me.txtStatus.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(407, 97)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Status"
        '
        'txtDisc3
        '
        Me.txtDisc3.BackColor = System.Drawing.Color.White
        Me.txtDisc3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDisc3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisc3.Location = New System.Drawing.Point(590, 69)
        Me.txtDisc3.Name = "txtDisc3"
        Me.txtDisc3.Size = New System.Drawing.Size(47, 21)
        Me.txtDisc3.TabIndex = 18
        Me.txtDisc3.Text = "0.00"
        '
        'txtDisc2
        '
        Me.txtDisc2.BackColor = System.Drawing.Color.White
        Me.txtDisc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDisc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisc2.Location = New System.Drawing.Point(543, 69)
        Me.txtDisc2.Name = "txtDisc2"
        Me.txtDisc2.Size = New System.Drawing.Size(47, 21)
        Me.txtDisc2.TabIndex = 17
        Me.txtDisc2.Text = "0.00"
        '
        'txtDisc1
        '
        Me.txtDisc1.BackColor = System.Drawing.Color.White
        Me.txtDisc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDisc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisc1.Location = New System.Drawing.Point(496, 69)
        Me.txtDisc1.Name = "txtDisc1"
        Me.txtDisc1.Size = New System.Drawing.Size(47, 21)
        Me.txtDisc1.TabIndex = 16
        Me.txtDisc1.Text = "0.00"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(407, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "&Disc."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(651, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Price Sc&heme"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(407, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "&Terms"
        '
        'txtSMName
        '
        Me.txtSMName.BackColor = System.Drawing.Color.White
        Me.txtSMName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMName.Enabled = False
        Me.txtSMName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMName.Location = New System.Drawing.Point(563, 25)
        Me.txtSMName.Name = "txtSMName"
        Me.txtSMName.Size = New System.Drawing.Size(213, 21)
        Me.txtSMName.TabIndex = 14
        '
        'txtSMCode
        '
        Me.txtSMCode.BackColor = System.Drawing.Color.White
        Me.txtSMCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMCode.Location = New System.Drawing.Point(496, 25)
        Me.txtSMCode.MaxLength = 3
        Me.txtSMCode.Name = "txtSMCode"
        Me.txtSMCode.Size = New System.Drawing.Size(65, 21)
        Me.txtSMCode.TabIndex = 13
        '
        'cboTerm
        '
        Me.cboTerm.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboTerm.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboTerm.FormattingEnabled = True
        Me.cboTerm.Location = New System.Drawing.Point(496, 46)
        Me.cboTerm.MaxLength = 15
        Me.cboTerm.Name = "cboTerm"
        Me.cboTerm.Size = New System.Drawing.Size(141, 21)
        Me.cboTerm.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(407, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "&Agent Code"
        '
        'txtInvDate
        '
        Me.txtInvDate.BackColor = System.Drawing.Color.White
        Me.txtInvDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInvDate.Enabled = False
        Me.txtInvDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInvDate.Location = New System.Drawing.Point(496, 3)
        Me.txtInvDate.Name = "txtInvDate"
        Me.txtInvDate.Size = New System.Drawing.Size(153, 21)
        Me.txtInvDate.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(407, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Invoice Date"
        '
        'txtAddress
        '
        Me.txtAddress.BackColor = System.Drawing.Color.White
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress.Enabled = False
        Me.txtAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(101, 93)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(274, 21)
        Me.txtAddress.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Address"
        '
        'txtCP
        '
        Me.txtCP.BackColor = System.Drawing.Color.White
        Me.txtCP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCP.Enabled = False
        Me.txtCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCP.Location = New System.Drawing.Point(101, 71)
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(274, 21)
        Me.txtCP.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "City/Province"
        '
        'txtCustomer
        '
        Me.txtCustomer.BackColor = System.Drawing.Color.White
        Me.txtCustomer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustomer.Enabled = False
        Me.txtCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomer.Location = New System.Drawing.Point(101, 49)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Size = New System.Drawing.Size(274, 21)
        Me.txtCustomer.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Name"
        '
        'txtCustCode
        '
        Me.txtCustCode.BackColor = System.Drawing.Color.White
        Me.txtCustCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustCode.Location = New System.Drawing.Point(101, 27)
        Me.txtCustCode.MaxLength = 6
        Me.txtCustCode.Name = "txtCustCode"
        Me.txtCustCode.Size = New System.Drawing.Size(76, 21)
        Me.txtCustCode.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "&Cust. Code"
        '
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.BackColor = System.Drawing.Color.White
        Me.txtInvoiceNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInvoiceNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInvoiceNo.Location = New System.Drawing.Point(101, 5)
        Me.txtInvoiceNo.MaxLength = 25
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.Size = New System.Drawing.Size(153, 21)
        Me.txtInvoiceNo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "&Invoice No."
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cboLocation)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(936, 116)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "Invoicing"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cboLocation
        '
        Me.cboLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLocation.FormattingEnabled = True
        Me.cboLocation.Location = New System.Drawing.Point(9, 22)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(183, 23)
        Me.cboLocation.TabIndex = 14
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(186, 13)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "Warehouse Location to add the stock"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtdate2)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.txtusername)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.txtuserid)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.txtno2)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(936, 116)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Control"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtdate2
        '
        Me.txtdate2.BackColor = System.Drawing.Color.White
        Me.txtdate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtdate2.Enabled = False
        Me.txtdate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdate2.Location = New System.Drawing.Point(99, 90)
        Me.txtdate2.Name = "txtdate2"
        Me.txtdate2.Size = New System.Drawing.Size(131, 21)
        Me.txtdate2.TabIndex = 27
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 93)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(30, 13)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "Date"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(96, 28)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(55, 13)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "Create by:"
        '
        'txtusername
        '
        Me.txtusername.BackColor = System.Drawing.Color.White
        Me.txtusername.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtusername.Enabled = False
        Me.txtusername.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtusername.Location = New System.Drawing.Point(99, 67)
        Me.txtusername.Name = "txtusername"
        Me.txtusername.Size = New System.Drawing.Size(216, 21)
        Me.txtusername.TabIndex = 24
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 71)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 13)
        Me.Label20.TabIndex = 23
        Me.Label20.Text = "User Name"
        '
        'txtuserid
        '
        Me.txtuserid.BackColor = System.Drawing.Color.White
        Me.txtuserid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtuserid.Enabled = False
        Me.txtuserid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtuserid.Location = New System.Drawing.Point(99, 44)
        Me.txtuserid.Name = "txtuserid"
        Me.txtuserid.Size = New System.Drawing.Size(131, 21)
        Me.txtuserid.TabIndex = 22
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 49)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 21
        Me.Label21.Text = "User ID"
        '
        'txtno2
        '
        Me.txtno2.BackColor = System.Drawing.Color.White
        Me.txtno2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtno2.Enabled = False
        Me.txtno2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtno2.Location = New System.Drawing.Point(99, 6)
        Me.txtno2.Name = "txtno2"
        Me.txtno2.Size = New System.Drawing.Size(153, 21)
        Me.txtno2.TabIndex = 20
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 13)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(24, 13)
        Me.Label22.TabIndex = 19
        Me.Label22.Text = "No."
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(2, 144)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(944, 479)
        Me.Panel2.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(944, 447)
        Me.Panel4.TabIndex = 1
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.OrderDataGridView)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(780, 447)
        Me.Panel6.TabIndex = 1
        '
        'OrderDataGridView
        '
        Me.OrderDataGridView.AllowUserToOrderColumns = True
        Me.OrderDataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OrderDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.OrderDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OrderDataGridView.DefaultCellStyle = DataGridViewCellStyle18
        Me.OrderDataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OrderDataGridView.Location = New System.Drawing.Point(0, 0)
        Me.OrderDataGridView.Name = "OrderDataGridView"
        Me.OrderDataGridView.Size = New System.Drawing.Size(780, 447)
        Me.OrderDataGridView.TabIndex = 20
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Panel8)
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Location = New System.Drawing.Point(780, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(164, 447)
        Me.Panel5.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.txtCount)
        Me.Panel8.Controls.Add(Me.Label14)
        Me.Panel8.Controls.Add(Me.Label13)
        Me.Panel8.Controls.Add(Me.Label12)
        Me.Panel8.Controls.Add(Me.txtSale)
        Me.Panel8.Controls.Add(Me.txtDisc)
        Me.Panel8.Controls.Add(Me.txtNet)
        Me.Panel8.Controls.Add(Me.Label30)
        Me.Panel8.Controls.Add(Me.Label29)
        Me.Panel8.Controls.Add(Me.Label28)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 330)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(164, 117)
        Me.Panel8.TabIndex = 1
        '
        'txtCount
        '
        Me.txtCount.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCount.Enabled = False
        Me.txtCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCount.Location = New System.Drawing.Point(48, 81)
        Me.txtCount.Name = "txtCount"
        Me.txtCount.Size = New System.Drawing.Size(111, 21)
        Me.txtCount.TabIndex = 32
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 84)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 13)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "Count"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(28, 13)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "Sale"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(28, 13)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "Disc"
        '
        'txtSale
        '
        Me.txtSale.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSale.Enabled = False
        Me.txtSale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSale.Location = New System.Drawing.Point(48, 12)
        Me.txtSale.Name = "txtSale"
        Me.txtSale.Size = New System.Drawing.Size(111, 21)
        Me.txtSale.TabIndex = 27
        '
        'txtDisc
        '
        Me.txtDisc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtDisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDisc.Enabled = False
        Me.txtDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisc.Location = New System.Drawing.Point(48, 35)
        Me.txtDisc.Name = "txtDisc"
        Me.txtDisc.Size = New System.Drawing.Size(111, 21)
        Me.txtDisc.TabIndex = 26
        '
        'txtNet
        '
        Me.txtNet.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNet.Enabled = False
        Me.txtNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNet.Location = New System.Drawing.Point(48, 58)
        Me.txtNet.Name = "txtNet"
        Me.txtNet.Size = New System.Drawing.Size(111, 21)
        Me.txtNet.TabIndex = 25
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(7, 61)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(24, 13)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Net"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(-295, -184)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(31, 13)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Disc."
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(-295, -207)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(28, 13)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Sale"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.TabControl2)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(164, 324)
        Me.Panel7.TabIndex = 0
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(164, 269)
        Me.TabControl2.TabIndex = 14
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.txtPickName10)
        Me.TabPage4.Controls.Add(Me.txtPick6)
        Me.TabPage4.Controls.Add(Me.txtPick10)
        Me.TabPage4.Controls.Add(Me.txtPickName6)
        Me.TabPage4.Controls.Add(Me.txtPickName9)
        Me.TabPage4.Controls.Add(Me.txtPick7)
        Me.TabPage4.Controls.Add(Me.txtPick9)
        Me.TabPage4.Controls.Add(Me.txtPickName7)
        Me.TabPage4.Controls.Add(Me.txtPickName8)
        Me.TabPage4.Controls.Add(Me.txtPick8)
        Me.TabPage4.Controls.Add(Me.txtPickName5)
        Me.TabPage4.Controls.Add(Me.txtPick1)
        Me.TabPage4.Controls.Add(Me.txtPick5)
        Me.TabPage4.Controls.Add(Me.txtPickName1)
        Me.TabPage4.Controls.Add(Me.txtPickName4)
        Me.TabPage4.Controls.Add(Me.txtPick2)
        Me.TabPage4.Controls.Add(Me.txtPick4)
        Me.TabPage4.Controls.Add(Me.txtPickName2)
        Me.TabPage4.Controls.Add(Me.txtPickName3)
        Me.TabPage4.Controls.Add(Me.txtPick3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(156, 243)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Pickers"
        '
        'txtPickName10
        '
        Me.txtPickName10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPickName10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPickName10.Enabled = False
        Me.txtPickName10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickName10.Location = New System.Drawing.Point(44, 211)
        Me.txtPickName10.MaxLength = 6
        Me.txtPickName10.Name = "txtPickName10"
        Me.txtPickName10.Size = New System.Drawing.Size(108, 21)
        Me.txtPickName10.TabIndex = 23
        '
        'txtPick6
        '
        Me.txtPick6.BackColor = System.Drawing.Color.White
        Me.txtPick6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPick6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPick6.Location = New System.Drawing.Point(6, 119)
        Me.txtPick6.MaxLength = 6
        Me.txtPick6.Name = "txtPick6"
        Me.txtPick6.Size = New System.Drawing.Size(36, 21)
        Me.txtPick6.TabIndex = 14
        '
        'txtPick10
        '
        Me.txtPick10.BackColor = System.Drawing.Color.White
        Me.txtPick10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPick10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPick10.Location = New System.Drawing.Point(6, 211)
        Me.txtPick10.MaxLength = 6
        Me.txtPick10.Name = "txtPick10"
        Me.txtPick10.Size = New System.Drawing.Size(36, 21)
        Me.txtPick10.TabIndex = 22
        '
        'txtPickName6
        '
        Me.txtPickName6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPickName6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPickName6.Enabled = False
        Me.txtPickName6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickName6.Location = New System.Drawing.Point(44, 119)
        Me.txtPickName6.MaxLength = 6
        Me.txtPickName6.Name = "txtPickName6"
        Me.txtPickName6.Size = New System.Drawing.Size(108, 21)
        Me.txtPickName6.TabIndex = 15
        '
        'txtPickName9
        '
        Me.txtPickName9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPickName9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPickName9.Enabled = False
        Me.txtPickName9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickName9.Location = New System.Drawing.Point(44, 188)
        Me.txtPickName9.MaxLength = 6
        Me.txtPickName9.Name = "txtPickName9"
        Me.txtPickName9.Size = New System.Drawing.Size(108, 21)
        Me.txtPickName9.TabIndex = 21
        '
        'txtPick7
        '
        Me.txtPick7.BackColor = System.Drawing.Color.White
        Me.txtPick7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPick7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPick7.Location = New System.Drawing.Point(6, 142)
        Me.txtPick7.MaxLength = 6
        Me.txtPick7.Name = "txtPick7"
        Me.txtPick7.Size = New System.Drawing.Size(36, 21)
        Me.txtPick7.TabIndex = 16
        '
        'txtPick9
        '
        Me.txtPick9.BackColor = System.Drawing.Color.White
        Me.txtPick9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPick9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPick9.Location = New System.Drawing.Point(6, 188)
        Me.txtPick9.MaxLength = 6
        Me.txtPick9.Name = "txtPick9"
        Me.txtPick9.Size = New System.Drawing.Size(36, 21)
        Me.txtPick9.TabIndex = 20
        '
        'txtPickName7
        '
        Me.txtPickName7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPickName7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPickName7.Enabled = False
        Me.txtPickName7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickName7.Location = New System.Drawing.Point(44, 142)
        Me.txtPickName7.MaxLength = 6
        Me.txtPickName7.Name = "txtPickName7"
        Me.txtPickName7.Size = New System.Drawing.Size(108, 21)
        Me.txtPickName7.TabIndex = 17
        '
        'txtPickName8
        '
        Me.txtPickName8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPickName8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPickName8.Enabled = False
        Me.txtPickName8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickName8.Location = New System.Drawing.Point(44, 165)
        Me.txtPickName8.MaxLength = 6
        Me.txtPickName8.Name = "txtPickName8"
        Me.txtPickName8.Size = New System.Drawing.Size(108, 21)
        Me.txtPickName8.TabIndex = 19
        '
        'txtPick8
        '
        Me.txtPick8.BackColor = System.Drawing.Color.White
        Me.txtPick8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPick8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPick8.Location = New System.Drawing.Point(6, 165)
        Me.txtPick8.MaxLength = 6
        Me.txtPick8.Name = "txtPick8"
        Me.txtPick8.Size = New System.Drawing.Size(36, 21)
        Me.txtPick8.TabIndex = 18
        '
        'txtPickName5
        '
        Me.txtPickName5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPickName5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPickName5.Enabled = False
        Me.txtPickName5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickName5.Location = New System.Drawing.Point(44, 96)
        Me.txtPickName5.MaxLength = 6
        Me.txtPickName5.Name = "txtPickName5"
        Me.txtPickName5.Size = New System.Drawing.Size(108, 21)
        Me.txtPickName5.TabIndex = 13
        '
        'txtPick1
        '
        Me.txtPick1.BackColor = System.Drawing.Color.White
        Me.txtPick1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPick1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPick1.Location = New System.Drawing.Point(6, 4)
        Me.txtPick1.MaxLength = 6
        Me.txtPick1.Name = "txtPick1"
        Me.txtPick1.Size = New System.Drawing.Size(36, 21)
        Me.txtPick1.TabIndex = 4
        '
        'txtPick5
        '
        Me.txtPick5.BackColor = System.Drawing.Color.White
        Me.txtPick5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPick5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPick5.Location = New System.Drawing.Point(6, 96)
        Me.txtPick5.MaxLength = 6
        Me.txtPick5.Name = "txtPick5"
        Me.txtPick5.Size = New System.Drawing.Size(36, 21)
        Me.txtPick5.TabIndex = 12
        '
        'txtPickName1
        '
        Me.txtPickName1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPickName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPickName1.Enabled = False
        Me.txtPickName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickName1.Location = New System.Drawing.Point(44, 4)
        Me.txtPickName1.MaxLength = 6
        Me.txtPickName1.Name = "txtPickName1"
        Me.txtPickName1.Size = New System.Drawing.Size(108, 21)
        Me.txtPickName1.TabIndex = 5
        '
        'txtPickName4
        '
        Me.txtPickName4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPickName4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPickName4.Enabled = False
        Me.txtPickName4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickName4.Location = New System.Drawing.Point(44, 73)
        Me.txtPickName4.MaxLength = 6
        Me.txtPickName4.Name = "txtPickName4"
        Me.txtPickName4.Size = New System.Drawing.Size(108, 21)
        Me.txtPickName4.TabIndex = 11
        '
        'txtPick2
        '
        Me.txtPick2.BackColor = System.Drawing.Color.White
        Me.txtPick2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPick2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPick2.Location = New System.Drawing.Point(6, 27)
        Me.txtPick2.MaxLength = 6
        Me.txtPick2.Name = "txtPick2"
        Me.txtPick2.Size = New System.Drawing.Size(36, 21)
        Me.txtPick2.TabIndex = 6
        '
        'txtPick4
        '
        Me.txtPick4.BackColor = System.Drawing.Color.White
        Me.txtPick4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPick4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPick4.Location = New System.Drawing.Point(6, 73)
        Me.txtPick4.MaxLength = 6
        Me.txtPick4.Name = "txtPick4"
        Me.txtPick4.Size = New System.Drawing.Size(36, 21)
        Me.txtPick4.TabIndex = 10
        '
        'txtPickName2
        '
        Me.txtPickName2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPickName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPickName2.Enabled = False
        Me.txtPickName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickName2.Location = New System.Drawing.Point(44, 27)
        Me.txtPickName2.MaxLength = 6
        Me.txtPickName2.Name = "txtPickName2"
        Me.txtPickName2.Size = New System.Drawing.Size(108, 21)
        Me.txtPickName2.TabIndex = 7
        '
        'txtPickName3
        '
        Me.txtPickName3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPickName3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPickName3.Enabled = False
        Me.txtPickName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickName3.Location = New System.Drawing.Point(44, 50)
        Me.txtPickName3.MaxLength = 6
        Me.txtPickName3.Name = "txtPickName3"
        Me.txtPickName3.Size = New System.Drawing.Size(108, 21)
        Me.txtPickName3.TabIndex = 9
        '
        'txtPick3
        '
        Me.txtPick3.BackColor = System.Drawing.Color.White
        Me.txtPick3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPick3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPick3.Location = New System.Drawing.Point(6, 50)
        Me.txtPick3.MaxLength = 6
        Me.txtPick3.Name = "txtPick3"
        Me.txtPick3.Size = New System.Drawing.Size(36, 21)
        Me.txtPick3.TabIndex = 8
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.txtCheckName10)
        Me.TabPage5.Controls.Add(Me.txtCheck8)
        Me.TabPage5.Controls.Add(Me.txtCheck10)
        Me.TabPage5.Controls.Add(Me.txtCheckName8)
        Me.TabPage5.Controls.Add(Me.txtCheck9)
        Me.TabPage5.Controls.Add(Me.txtCheckName9)
        Me.TabPage5.Controls.Add(Me.txtCheckName7)
        Me.TabPage5.Controls.Add(Me.txtCheck7)
        Me.TabPage5.Controls.Add(Me.txtCheckName6)
        Me.TabPage5.Controls.Add(Me.txtCheck4)
        Me.TabPage5.Controls.Add(Me.txtCheck6)
        Me.TabPage5.Controls.Add(Me.txtCheckName4)
        Me.TabPage5.Controls.Add(Me.txtCheck5)
        Me.TabPage5.Controls.Add(Me.txtCheckName5)
        Me.TabPage5.Controls.Add(Me.txtCheckName3)
        Me.TabPage5.Controls.Add(Me.txtCheck1)
        Me.TabPage5.Controls.Add(Me.txtCheck3)
        Me.TabPage5.Controls.Add(Me.txtCheckName1)
        Me.TabPage5.Controls.Add(Me.txtCheck2)
        Me.TabPage5.Controls.Add(Me.txtCheckName2)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(156, 243)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "Checkers"
        '
        'txtCheckName10
        '
        Me.txtCheckName10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCheckName10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheckName10.Enabled = False
        Me.txtCheckName10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckName10.Location = New System.Drawing.Point(44, 211)
        Me.txtCheckName10.MaxLength = 6
        Me.txtCheckName10.Name = "txtCheckName10"
        Me.txtCheckName10.Size = New System.Drawing.Size(108, 21)
        Me.txtCheckName10.TabIndex = 34
        '
        'txtCheck8
        '
        Me.txtCheck8.BackColor = System.Drawing.Color.White
        Me.txtCheck8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheck8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheck8.Location = New System.Drawing.Point(6, 165)
        Me.txtCheck8.MaxLength = 6
        Me.txtCheck8.Name = "txtCheck8"
        Me.txtCheck8.Size = New System.Drawing.Size(36, 21)
        Me.txtCheck8.TabIndex = 29
        '
        'txtCheck10
        '
        Me.txtCheck10.BackColor = System.Drawing.Color.White
        Me.txtCheck10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheck10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheck10.Location = New System.Drawing.Point(6, 211)
        Me.txtCheck10.MaxLength = 6
        Me.txtCheck10.Name = "txtCheck10"
        Me.txtCheck10.Size = New System.Drawing.Size(36, 21)
        Me.txtCheck10.TabIndex = 33
        '
        'txtCheckName8
        '
        Me.txtCheckName8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCheckName8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheckName8.Enabled = False
        Me.txtCheckName8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckName8.Location = New System.Drawing.Point(44, 165)
        Me.txtCheckName8.MaxLength = 6
        Me.txtCheckName8.Name = "txtCheckName8"
        Me.txtCheckName8.Size = New System.Drawing.Size(108, 21)
        Me.txtCheckName8.TabIndex = 30
        '
        'txtCheck9
        '
        Me.txtCheck9.BackColor = System.Drawing.Color.White
        Me.txtCheck9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheck9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheck9.Location = New System.Drawing.Point(6, 188)
        Me.txtCheck9.MaxLength = 6
        Me.txtCheck9.Name = "txtCheck9"
        Me.txtCheck9.Size = New System.Drawing.Size(36, 21)
        Me.txtCheck9.TabIndex = 31
        '
        'txtCheckName9
        '
        Me.txtCheckName9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCheckName9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheckName9.Enabled = False
        Me.txtCheckName9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckName9.Location = New System.Drawing.Point(44, 188)
        Me.txtCheckName9.MaxLength = 6
        Me.txtCheckName9.Name = "txtCheckName9"
        Me.txtCheckName9.Size = New System.Drawing.Size(108, 21)
        Me.txtCheckName9.TabIndex = 32
        '
        'txtCheckName7
        '
        Me.txtCheckName7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCheckName7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheckName7.Enabled = False
        Me.txtCheckName7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckName7.Location = New System.Drawing.Point(44, 142)
        Me.txtCheckName7.MaxLength = 6
        Me.txtCheckName7.Name = "txtCheckName7"
        Me.txtCheckName7.Size = New System.Drawing.Size(108, 21)
        Me.txtCheckName7.TabIndex = 28
        '
        'txtCheck7
        '
        Me.txtCheck7.BackColor = System.Drawing.Color.White
        Me.txtCheck7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheck7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheck7.Location = New System.Drawing.Point(6, 142)
        Me.txtCheck7.MaxLength = 6
        Me.txtCheck7.Name = "txtCheck7"
        Me.txtCheck7.Size = New System.Drawing.Size(36, 21)
        Me.txtCheck7.TabIndex = 27
        '
        'txtCheckName6
        '
        Me.txtCheckName6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCheckName6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheckName6.Enabled = False
        Me.txtCheckName6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckName6.Location = New System.Drawing.Point(44, 119)
        Me.txtCheckName6.MaxLength = 6
        Me.txtCheckName6.Name = "txtCheckName6"
        Me.txtCheckName6.Size = New System.Drawing.Size(108, 21)
        Me.txtCheckName6.TabIndex = 26
        '
        'txtCheck4
        '
        Me.txtCheck4.BackColor = System.Drawing.Color.White
        Me.txtCheck4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheck4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheck4.Location = New System.Drawing.Point(6, 73)
        Me.txtCheck4.MaxLength = 6
        Me.txtCheck4.Name = "txtCheck4"
        Me.txtCheck4.Size = New System.Drawing.Size(36, 21)
        Me.txtCheck4.TabIndex = 21
        '
        'txtCheck6
        '
        Me.txtCheck6.BackColor = System.Drawing.Color.White
        Me.txtCheck6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheck6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheck6.Location = New System.Drawing.Point(6, 119)
        Me.txtCheck6.MaxLength = 6
        Me.txtCheck6.Name = "txtCheck6"
        Me.txtCheck6.Size = New System.Drawing.Size(36, 21)
        Me.txtCheck6.TabIndex = 25
        '
        'txtCheckName4
        '
        Me.txtCheckName4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCheckName4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheckName4.Enabled = False
        Me.txtCheckName4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckName4.Location = New System.Drawing.Point(44, 73)
        Me.txtCheckName4.MaxLength = 6
        Me.txtCheckName4.Name = "txtCheckName4"
        Me.txtCheckName4.Size = New System.Drawing.Size(108, 21)
        Me.txtCheckName4.TabIndex = 22
        '
        'txtCheck5
        '
        Me.txtCheck5.BackColor = System.Drawing.Color.White
        Me.txtCheck5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheck5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheck5.Location = New System.Drawing.Point(6, 96)
        Me.txtCheck5.MaxLength = 6
        Me.txtCheck5.Name = "txtCheck5"
        Me.txtCheck5.Size = New System.Drawing.Size(36, 21)
        Me.txtCheck5.TabIndex = 23
        '
        'txtCheckName5
        '
        Me.txtCheckName5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCheckName5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheckName5.Enabled = False
        Me.txtCheckName5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckName5.Location = New System.Drawing.Point(44, 96)
        Me.txtCheckName5.MaxLength = 6
        Me.txtCheckName5.Name = "txtCheckName5"
        Me.txtCheckName5.Size = New System.Drawing.Size(108, 21)
        Me.txtCheckName5.TabIndex = 24
        '
        'txtCheckName3
        '
        Me.txtCheckName3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCheckName3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheckName3.Enabled = False
        Me.txtCheckName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckName3.Location = New System.Drawing.Point(44, 50)
        Me.txtCheckName3.MaxLength = 6
        Me.txtCheckName3.Name = "txtCheckName3"
        Me.txtCheckName3.Size = New System.Drawing.Size(108, 21)
        Me.txtCheckName3.TabIndex = 20
        '
        'txtCheck1
        '
        Me.txtCheck1.BackColor = System.Drawing.Color.White
        Me.txtCheck1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheck1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheck1.Location = New System.Drawing.Point(6, 4)
        Me.txtCheck1.MaxLength = 6
        Me.txtCheck1.Name = "txtCheck1"
        Me.txtCheck1.Size = New System.Drawing.Size(36, 21)
        Me.txtCheck1.TabIndex = 15
        '
        'txtCheck3
        '
        Me.txtCheck3.BackColor = System.Drawing.Color.White
        Me.txtCheck3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheck3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheck3.Location = New System.Drawing.Point(6, 50)
        Me.txtCheck3.MaxLength = 6
        Me.txtCheck3.Name = "txtCheck3"
        Me.txtCheck3.Size = New System.Drawing.Size(36, 21)
        Me.txtCheck3.TabIndex = 19
        '
        'txtCheckName1
        '
        Me.txtCheckName1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCheckName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheckName1.Enabled = False
        Me.txtCheckName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckName1.Location = New System.Drawing.Point(44, 4)
        Me.txtCheckName1.MaxLength = 6
        Me.txtCheckName1.Name = "txtCheckName1"
        Me.txtCheckName1.Size = New System.Drawing.Size(108, 21)
        Me.txtCheckName1.TabIndex = 16
        '
        'txtCheck2
        '
        Me.txtCheck2.BackColor = System.Drawing.Color.White
        Me.txtCheck2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheck2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheck2.Location = New System.Drawing.Point(6, 27)
        Me.txtCheck2.MaxLength = 6
        Me.txtCheck2.Name = "txtCheck2"
        Me.txtCheck2.Size = New System.Drawing.Size(36, 21)
        Me.txtCheck2.TabIndex = 17
        '
        'txtCheckName2
        '
        Me.txtCheckName2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCheckName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheckName2.Enabled = False
        Me.txtCheckName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckName2.Location = New System.Drawing.Point(44, 27)
        Me.txtCheckName2.MaxLength = 6
        Me.txtCheckName2.Name = "txtCheckName2"
        Me.txtCheckName2.Size = New System.Drawing.Size(108, 21)
        Me.txtCheckName2.TabIndex = 18
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.txtAudit1)
        Me.TabPage6.Controls.Add(Me.txtAuditName1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(156, 243)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "Auditor"
        '
        'txtAudit1
        '
        Me.txtAudit1.BackColor = System.Drawing.Color.White
        Me.txtAudit1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAudit1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAudit1.Location = New System.Drawing.Point(4, 4)
        Me.txtAudit1.MaxLength = 6
        Me.txtAudit1.Name = "txtAudit1"
        Me.txtAudit1.Size = New System.Drawing.Size(36, 21)
        Me.txtAudit1.TabIndex = 6
        '
        'txtAuditName1
        '
        Me.txtAuditName1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAuditName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAuditName1.Enabled = False
        Me.txtAuditName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAuditName1.Location = New System.Drawing.Point(42, 4)
        Me.txtAuditName1.MaxLength = 6
        Me.txtAuditName1.Name = "txtAuditName1"
        Me.txtAuditName1.Size = New System.Drawing.Size(108, 21)
        Me.txtAuditName1.TabIndex = 7
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button9)
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Controls.Add(Me.Button7)
        Me.Panel3.Controls.Add(Me.Button6)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 447)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel3.Size = New System.Drawing.Size(944, 32)
        Me.Panel3.TabIndex = 0
        '
        'Button9
        '
        Me.Button9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button9.Location = New System.Drawing.Point(315, 3)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(79, 26)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "&Approve"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button8.Location = New System.Drawing.Point(236, 3)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(79, 26)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "&Disapprove"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button7.Location = New System.Drawing.Point(163, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(73, 26)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "&List"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button6.Location = New System.Drawing.Point(94, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(69, 26)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Inv&oice"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button5.Location = New System.Drawing.Point(3, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(91, 26)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "&New/Update"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button4.Location = New System.Drawing.Point(550, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(91, 26)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "E&xit"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button3.Location = New System.Drawing.Point(641, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(104, 26)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Sa&ve and Print"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button2.Location = New System.Drawing.Point(745, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(98, 26)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "&Print"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button1.Location = New System.Drawing.Point(843, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 26)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'frmOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(948, 625)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmOrder"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Order"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.txtPS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.OrderDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
