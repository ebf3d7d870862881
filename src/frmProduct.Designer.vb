Partial Class frmProduct
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Control = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtBad = New System.Windows.Forms.TextBox()
        Me.txtGood = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtBuffer = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtSupplierPname = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtSupplierPcode = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtSM1 = New System.Windows.Forms.TextBox()
        Me.txtScheme1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtLSCH4 = New System.Windows.Forms.TextBox()
        Me.txtLSCH1 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtScheme4 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtSM4 = New System.Windows.Forms.TextBox()
        Me.txtSM2 = New System.Windows.Forms.TextBox()
        Me.txtLSCH3 = New System.Windows.Forms.TextBox()
        Me.txtScheme2 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtScheme3 = New System.Windows.Forms.TextBox()
        Me.txtLSCH2 = New System.Windows.Forms.TextBox()
        Me.txtSM3 = New System.Windows.Forms.TextBox()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtUnitUse = New System.Windows.Forms.TextBox()
        Me.txtCostuse = New System.Windows.Forms.TextBox()
        Me.txtMFL = New System.Windows.Forms.TextBox()
        Me.txtQTTCase = New System.Windows.Forms.TextBox()
        Me.txtCostFL = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtMLS = New System.Windows.Forms.TextBox()
        Me.txtQTYLoose = New System.Windows.Forms.TextBox()
        Me.txtCostLoose = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSPCode = New System.Windows.Forms.TextBox()
        Me.txtSPname = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPCode = New System.Windows.Forms.TextBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCCode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBcode = New System.Windows.Forms.TextBox()
        Me.cboActivate = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.txtBrowse = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.txtDestination = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.rbExcel = New System.Windows.Forms.RadioButton()
        Me.rbSyvanex = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.cboCompany = New System.Windows.Forms.ComboBox()
        Me.cboSupplier = New System.Windows.Forms.ComboBox()
        Me.rbLatest = New System.Windows.Forms.RadioButton()
        Me.rbCompany = New System.Windows.Forms.RadioButton()
        Me.rbAll = New System.Windows.Forms.RadioButton()
        Me.rbSupplier = New System.Windows.Forms.RadioButton()
        Me.rbAllActive = New System.Windows.Forms.RadioButton()
        Me.rbAllInActive = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtUpdateuserID = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtUpdateDate = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtUpdateUserName = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtCreateUserID = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtCreateDate = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtCreateUserName = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtBarcodePcs = New System.Windows.Forms.TextBox()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Control.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 558)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Panel2.Size = New System.Drawing.Size(619, 32)
        Me.Panel2.TabIndex = 1
        '
        'Button6
        '
        Me.Button6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button6.Location = New System.Drawing.Point(148, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(74, 29)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "&Print List"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button5.Location = New System.Drawing.Point(334, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(95, 29)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "E&xit"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button4.Location = New System.Drawing.Point(74, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(74, 29)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "&List"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button3.Location = New System.Drawing.Point(0, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(74, 29)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "&New"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button2.Location = New System.Drawing.Point(429, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(95, 29)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "&Delete"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button1.Location = New System.Drawing.Point(524, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(95, 29)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Control)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(619, 555)
        Me.Panel3.TabIndex = 2
        '
        'Control
        '
        Me.Control.Controls.Add(Me.TabPage1)
        Me.Control.Controls.Add(Me.TabPage2)
        Me.Control.Controls.Add(Me.TabPage3)
        Me.Control.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Control.Location = New System.Drawing.Point(0, 0)
        Me.Control.Name = "Control"
        Me.Control.SelectedIndex = 0
        Me.Control.Size = New System.Drawing.Size(619, 555)
        Me.Control.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.txtBarcodePcs)
        Me.TabPage1.Controls.Add(Me.txtBad)
        Me.TabPage1.Controls.Add(Me.txtGood)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.txtBuffer)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.txtSupplierPname)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.txtSupplierPcode)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.txtBarcode)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.cboActivate)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(611, 529)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtBad
        '
        Me.txtBad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBad.Location = New System.Drawing.Point(482, 372)
        Me.txtBad.MaxLength = 255
        Me.txtBad.Name = "txtBad"
        Me.txtBad.Size = New System.Drawing.Size(81, 20)
        Me.txtBad.TabIndex = 61
        Me.txtBad.Text = "0"
        '
        'txtGood
        '
        Me.txtGood.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGood.Location = New System.Drawing.Point(482, 349)
        Me.txtGood.MaxLength = 255
        Me.txtGood.Name = "txtGood"
        Me.txtGood.Size = New System.Drawing.Size(81, 20)
        Me.txtGood.TabIndex = 60
        Me.txtGood.Text = "0"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(415, 376)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(57, 13)
        Me.Label31.TabIndex = 59
        Me.Label31.Text = "Bad Stock"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(415, 353)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 13)
        Me.Label30.TabIndex = 58
        Me.Label30.Text = "Good Stock"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(19, 447)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 13)
        Me.Label29.TabIndex = 57
        Me.Label29.Text = "Buffer(Case)"
        '
        'txtBuffer
        '
        Me.txtBuffer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuffer.Location = New System.Drawing.Point(123, 443)
        Me.txtBuffer.MaxLength = 255
        Me.txtBuffer.Name = "txtBuffer"
        Me.txtBuffer.Size = New System.Drawing.Size(151, 20)
        Me.txtBuffer.TabIndex = 55
        Me.txtBuffer.Text = "0"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(18, 423)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(101, 13)
        Me.Label22.TabIndex = 55
        Me.Label22.Text = "Supplier Description"
        '
        'txtSupplierPname
        '
        Me.txtSupplierPname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupplierPname.Location = New System.Drawing.Point(123, 420)
        Me.txtSupplierPname.MaxLength = 255
        Me.txtSupplierPname.Name = "txtSupplierPname"
        Me.txtSupplierPname.Size = New System.Drawing.Size(280, 20)
        Me.txtSupplierPname.TabIndex = 54
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(19, 401)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(73, 13)
        Me.Label21.TabIndex = 53
        Me.Label21.Text = "Supplier Code"
        '
        'txtSupplierPcode
        '
        Me.txtSupplierPcode.AcceptsReturn = True
        Me.txtSupplierPcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupplierPcode.Location = New System.Drawing.Point(123, 397)
        Me.txtSupplierPcode.MaxLength = 50
        Me.txtSupplierPcode.Name = "txtSupplierPcode"
        Me.txtSupplierPcode.Size = New System.Drawing.Size(280, 20)
        Me.txtSupplierPcode.TabIndex = 53
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(18, 357)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 13)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "Barcode Case"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtSM1)
        Me.GroupBox3.Controls.Add(Me.txtScheme1)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.txtLSCH4)
        Me.GroupBox3.Controls.Add(Me.txtLSCH1)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtScheme4)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtSM4)
        Me.GroupBox3.Controls.Add(Me.txtSM2)
        Me.GroupBox3.Controls.Add(Me.txtLSCH3)
        Me.GroupBox3.Controls.Add(Me.txtScheme2)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txtScheme3)
        Me.GroupBox3.Controls.Add(Me.txtLSCH2)
        Me.GroupBox3.Controls.Add(Me.txtSM3)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 233)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(585, 112)
        Me.GroupBox3.TabIndex = 51
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Mark-up"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 13)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "Mark-up"
        '
        'txtSM1
        '
        Me.txtSM1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSM1.Location = New System.Drawing.Point(110, 31)
        Me.txtSM1.MaxLength = 5
        Me.txtSM1.Name = "txtSM1"
        Me.txtSM1.Size = New System.Drawing.Size(113, 20)
        Me.txtSM1.TabIndex = 29
        Me.txtSM1.Text = "0"
        '
        'txtScheme1
        '
        Me.txtScheme1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtScheme1.Location = New System.Drawing.Point(110, 53)
        Me.txtScheme1.MaxLength = 11
        Me.txtScheme1.Name = "txtScheme1"
        Me.txtScheme1.Size = New System.Drawing.Size(113, 20)
        Me.txtScheme1.TabIndex = 30
        Me.txtScheme1.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(138, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "SCHEME 1"
        '
        'txtLSCH4
        '
        Me.txtLSCH4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLSCH4.Location = New System.Drawing.Point(466, 75)
        Me.txtLSCH4.MaxLength = 11
        Me.txtLSCH4.Name = "txtLSCH4"
        Me.txtLSCH4.Size = New System.Drawing.Size(113, 20)
        Me.txtLSCH4.TabIndex = 47
        Me.txtLSCH4.Text = "0"
        '
        'txtLSCH1
        '
        Me.txtLSCH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLSCH1.Location = New System.Drawing.Point(110, 75)
        Me.txtLSCH1.MaxLength = 11
        Me.txtLSCH1.Name = "txtLSCH1"
        Me.txtLSCH1.Size = New System.Drawing.Size(113, 20)
        Me.txtLSCH1.TabIndex = 32
        Me.txtLSCH1.Text = "0"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(494, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(61, 13)
        Me.Label20.TabIndex = 46
        Me.Label20.Text = "SCHEME 4"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 13)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "Case"
        '
        'txtScheme4
        '
        Me.txtScheme4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtScheme4.Location = New System.Drawing.Point(466, 53)
        Me.txtScheme4.MaxLength = 11
        Me.txtScheme4.Name = "txtScheme4"
        Me.txtScheme4.Size = New System.Drawing.Size(113, 20)
        Me.txtScheme4.TabIndex = 45
        Me.txtScheme4.Text = "0"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 78)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 13)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "PCS"
        '
        'txtSM4
        '
        Me.txtSM4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSM4.Location = New System.Drawing.Point(466, 31)
        Me.txtSM4.MaxLength = 5
        Me.txtSM4.Name = "txtSM4"
        Me.txtSM4.Size = New System.Drawing.Size(113, 20)
        Me.txtSM4.TabIndex = 44
        Me.txtSM4.Text = "0"
        '
        'txtSM2
        '
        Me.txtSM2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSM2.Location = New System.Drawing.Point(229, 31)
        Me.txtSM2.MaxLength = 5
        Me.txtSM2.Name = "txtSM2"
        Me.txtSM2.Size = New System.Drawing.Size(113, 20)
        Me.txtSM2.TabIndex = 36
        Me.txtSM2.Text = "0"
        '
        'txtLSCH3
        '
        Me.txtLSCH3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLSCH3.Location = New System.Drawing.Point(347, 75)
        Me.txtLSCH3.MaxLength = 11
        Me.txtLSCH3.Name = "txtLSCH3"
        Me.txtLSCH3.Size = New System.Drawing.Size(113, 20)
        Me.txtLSCH3.TabIndex = 43
        Me.txtLSCH3.Text = "0"
        '
        'txtScheme2
        '
        Me.txtScheme2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtScheme2.Location = New System.Drawing.Point(229, 53)
        Me.txtScheme2.MaxLength = 11
        Me.txtScheme2.Name = "txtScheme2"
        Me.txtScheme2.Size = New System.Drawing.Size(113, 20)
        Me.txtScheme2.TabIndex = 37
        Me.txtScheme2.Text = "0"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(375, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(61, 13)
        Me.Label19.TabIndex = 42
        Me.Label19.Text = "SCHEME 3"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(257, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 13)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "SCHEME 2"
        '
        'txtScheme3
        '
        Me.txtScheme3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtScheme3.Location = New System.Drawing.Point(347, 53)
        Me.txtScheme3.MaxLength = 11
        Me.txtScheme3.Name = "txtScheme3"
        Me.txtScheme3.Size = New System.Drawing.Size(113, 20)
        Me.txtScheme3.TabIndex = 41
        Me.txtScheme3.Text = "0"
        '
        'txtLSCH2
        '
        Me.txtLSCH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLSCH2.Location = New System.Drawing.Point(229, 75)
        Me.txtLSCH2.MaxLength = 11
        Me.txtLSCH2.Name = "txtLSCH2"
        Me.txtLSCH2.Size = New System.Drawing.Size(113, 20)
        Me.txtLSCH2.TabIndex = 39
        Me.txtLSCH2.Text = "0"
        '
        'txtSM3
        '
        Me.txtSM3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSM3.Location = New System.Drawing.Point(347, 31)
        Me.txtSM3.MaxLength = 5
        Me.txtSM3.Name = "txtSM3"
        Me.txtSM3.Size = New System.Drawing.Size(113, 20)
        Me.txtSM3.TabIndex = 40
        Me.txtSM3.Text = "0"
        '
        'txtBarcode
        '
        Me.txtBarcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBarcode.Location = New System.Drawing.Point(123, 351)
        Me.txtBarcode.MaxLength = 50
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(280, 20)
        Me.txtBarcode.TabIndex = 48
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtUnitUse)
        Me.GroupBox2.Controls.Add(Me.txtCostuse)
        Me.GroupBox2.Controls.Add(Me.txtMFL)
        Me.GroupBox2.Controls.Add(Me.txtQTTCase)
        Me.GroupBox2.Controls.Add(Me.txtCostFL)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtMLS)
        Me.GroupBox2.Controls.Add(Me.txtQTYLoose)
        Me.GroupBox2.Controls.Add(Me.txtCostLoose)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 109)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(587, 106)
        Me.GroupBox2.TabIndex = 50
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Costing"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Base Price"
        '
        'txtUnitUse
        '
        Me.txtUnitUse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUnitUse.Location = New System.Drawing.Point(114, 29)
        Me.txtUnitUse.Name = "txtUnitUse"
        Me.txtUnitUse.Size = New System.Drawing.Size(113, 20)
        Me.txtUnitUse.TabIndex = 12
        '
        'txtCostuse
        '
        Me.txtCostuse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostuse.Location = New System.Drawing.Point(339, 29)
        Me.txtCostuse.MaxLength = 11
        Me.txtCostuse.Name = "txtCostuse"
        Me.txtCostuse.Size = New System.Drawing.Size(113, 20)
        Me.txtCostuse.TabIndex = 14
        Me.txtCostuse.Text = "0"
        '
        'txtMFL
        '
        Me.txtMFL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMFL.Location = New System.Drawing.Point(114, 53)
        Me.txtMFL.Name = "txtMFL"
        Me.txtMFL.Size = New System.Drawing.Size(113, 20)
        Me.txtMFL.TabIndex = 17
        '
        'txtQTTCase
        '
        Me.txtQTTCase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQTTCase.Location = New System.Drawing.Point(227, 53)
        Me.txtQTTCase.MaxLength = 4
        Me.txtQTTCase.Name = "txtQTTCase"
        Me.txtQTTCase.Size = New System.Drawing.Size(113, 20)
        Me.txtQTTCase.TabIndex = 18
        Me.txtQTTCase.Text = "0"
        '
        'txtCostFL
        '
        Me.txtCostFL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostFL.Location = New System.Drawing.Point(339, 53)
        Me.txtCostFL.MaxLength = 11
        Me.txtCostFL.Name = "txtCostFL"
        Me.txtCostFL.Size = New System.Drawing.Size(113, 20)
        Me.txtCostFL.TabIndex = 19
        Me.txtCostFL.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(17, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Case"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(28, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "PCS"
        '
        'txtMLS
        '
        Me.txtMLS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMLS.Location = New System.Drawing.Point(114, 75)
        Me.txtMLS.Name = "txtMLS"
        Me.txtMLS.Size = New System.Drawing.Size(113, 20)
        Me.txtMLS.TabIndex = 22
        '
        'txtQTYLoose
        '
        Me.txtQTYLoose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQTYLoose.Location = New System.Drawing.Point(227, 75)
        Me.txtQTYLoose.MaxLength = 4
        Me.txtQTYLoose.Name = "txtQTYLoose"
        Me.txtQTYLoose.Size = New System.Drawing.Size(113, 20)
        Me.txtQTYLoose.TabIndex = 23
        Me.txtQTYLoose.Text = "0"
        '
        'txtCostLoose
        '
        Me.txtCostLoose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostLoose.Location = New System.Drawing.Point(339, 75)
        Me.txtCostLoose.MaxLength = 11
        Me.txtCostLoose.Name = "txtCostLoose"
        Me.txtCostLoose.Size = New System.Drawing.Size(113, 20)
        Me.txtCostLoose.TabIndex = 24
        Me.txtCostLoose.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(383, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Cost"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(270, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "QTY"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(157, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 13)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Unit"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtSPCode)
        Me.GroupBox1.Controls.Add(Me.txtSPname)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtPCode)
        Me.GroupBox1.Controls.Add(Me.txtDescription)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtCCode)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtBcode)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(587, 86)
        Me.GroupBox1.TabIndex = 49
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "SPCode"
        '
        'txtSPCode
        '
        Me.txtSPCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSPCode.Location = New System.Drawing.Point(114, 13)
        Me.txtSPCode.Name = "txtSPCode"
        Me.txtSPCode.Size = New System.Drawing.Size(85, 20)
        Me.txtSPCode.TabIndex = 1
        '
        'txtSPname
        '
        Me.txtSPname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSPname.Enabled = False
        Me.txtSPname.Location = New System.Drawing.Point(199, 13)
        Me.txtSPname.MaxLength = 255
        Me.txtSPname.Name = "txtSPname"
        Me.txtSPname.Size = New System.Drawing.Size(285, 20)
        Me.txtSPname.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Pcode"
        '
        'txtPCode
        '
        Me.txtPCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPCode.Location = New System.Drawing.Point(114, 35)
        Me.txtPCode.Name = "txtPCode"
        Me.txtPCode.Size = New System.Drawing.Size(85, 20)
        Me.txtPCode.TabIndex = 4
        '
        'txtDescription
        '
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.Location = New System.Drawing.Point(199, 35)
        Me.txtDescription.MaxLength = 255
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(285, 20)
        Me.txtDescription.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Category Code"
        '
        'txtCCode
        '
        Me.txtCCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCode.Location = New System.Drawing.Point(114, 58)
        Me.txtCCode.Name = "txtCCode"
        Me.txtCCode.Size = New System.Drawing.Size(156, 20)
        Me.txtCCode.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(277, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Brand Code"
        '
        'txtBcode
        '
        Me.txtBcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBcode.Location = New System.Drawing.Point(342, 58)
        Me.txtBcode.Name = "txtBcode"
        Me.txtBcode.Size = New System.Drawing.Size(142, 20)
        Me.txtBcode.TabIndex = 10
        '
        'cboActivate
        '
        Me.cboActivate.AutoSize = True
        Me.cboActivate.Location = New System.Drawing.Point(124, 473)
        Me.cboActivate.Name = "cboActivate"
        Me.cboActivate.Size = New System.Drawing.Size(105, 17)
        Me.cboActivate.TabIndex = 56
        Me.cboActivate.Text = "Activate Product"
        Me.cboActivate.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(611, 491)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "Transfer"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GroupBox7)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 282)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(7)
        Me.Panel4.Size = New System.Drawing.Size(605, 206)
        Me.Panel4.TabIndex = 1
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Button10)
        Me.GroupBox7.Controls.Add(Me.Button8)
        Me.GroupBox7.Controls.Add(Me.txtBrowse)
        Me.GroupBox7.Controls.Add(Me.Label8)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(591, 192)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Import"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(473, 17)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(33, 23)
        Me.Button10.TabIndex = 14
        Me.Button10.Text = ". . ."
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(415, 46)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(89, 23)
        Me.Button8.TabIndex = 11
        Me.Button8.Text = "Begin Import"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'txtBrowse
        '
        Me.txtBrowse.Location = New System.Drawing.Point(105, 19)
        Me.txtBrowse.Name = "txtBrowse"
        Me.txtBrowse.Size = New System.Drawing.Size(360, 20)
        Me.txtBrowse.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(39, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Browse file"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(7)
        Me.Panel1.Size = New System.Drawing.Size(605, 279)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Button9)
        Me.GroupBox6.Controls.Add(Me.Button7)
        Me.GroupBox6.Controls.Add(Me.txtDestination)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.GroupBox9)
        Me.GroupBox6.Controls.Add(Me.GroupBox8)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(591, 265)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Export"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(415, 223)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(89, 23)
        Me.Button9.TabIndex = 13
        Me.Button9.Text = "Begin Export"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(471, 194)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(33, 23)
        Me.Button7.TabIndex = 10
        Me.Button7.Text = ". . ."
        Me.Button7.UseVisualStyleBackColor = True
        '
        'txtDestination
        '
        Me.txtDestination.Location = New System.Drawing.Point(142, 196)
        Me.txtDestination.Name = "txtDestination"
        Me.txtDestination.Size = New System.Drawing.Size(323, 20)
        Me.txtDestination.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(39, 199)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Destination Folder"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.rbExcel)
        Me.GroupBox9.Controls.Add(Me.rbSyvanex)
        Me.GroupBox9.Location = New System.Drawing.Point(342, 10)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(162, 177)
        Me.GroupBox9.TabIndex = 7
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Format"
        '
        'rbExcel
        '
        Me.rbExcel.AutoSize = True
        Me.rbExcel.Location = New System.Drawing.Point(15, 40)
        Me.rbExcel.Name = "rbExcel"
        Me.rbExcel.Size = New System.Drawing.Size(51, 17)
        Me.rbExcel.TabIndex = 1
        Me.rbExcel.TabStop = True
        Me.rbExcel.Text = "Excel"
        Me.rbExcel.UseVisualStyleBackColor = True
        '
        'rbSyvanex
        '
        Me.rbSyvanex.AutoSize = True
        Me.rbSyvanex.Location = New System.Drawing.Point(15, 17)
        Me.rbSyvanex.Name = "rbSyvanex"
        Me.rbSyvanex.Size = New System.Drawing.Size(71, 17)
        Me.rbSyvanex.TabIndex = 0
        Me.rbSyvanex.TabStop = True
        Me.rbSyvanex.Text = "Syvanex"
        Me.rbSyvanex.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.cboCompany)
        Me.GroupBox8.Controls.Add(Me.cboSupplier)
        Me.GroupBox8.Controls.Add(Me.rbLatest)
        Me.GroupBox8.Controls.Add(Me.rbCompany)
        Me.GroupBox8.Controls.Add(Me.rbAll)
        Me.GroupBox8.Controls.Add(Me.rbSupplier)
        Me.GroupBox8.Controls.Add(Me.rbAllActive)
        Me.GroupBox8.Controls.Add(Me.rbAllInActive)
        Me.GroupBox8.Location = New System.Drawing.Point(42, 10)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(294, 177)
        Me.GroupBox8.TabIndex = 6
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Filter"
        '
        'cboCompany
        '
        Me.cboCompany.FormattingEnabled = True
        Me.cboCompany.Location = New System.Drawing.Point(153, 145)
        Me.cboCompany.Name = "cboCompany"
        Me.cboCompany.Size = New System.Drawing.Size(124, 21)
        Me.cboCompany.TabIndex = 8
        '
        'cboSupplier
        '
        Me.cboSupplier.FormattingEnabled = True
        Me.cboSupplier.Location = New System.Drawing.Point(153, 116)
        Me.cboSupplier.Name = "cboSupplier"
        Me.cboSupplier.Size = New System.Drawing.Size(124, 21)
        Me.cboSupplier.TabIndex = 7
        '
        'rbLatest
        '
        Me.rbLatest.AutoSize = True
        Me.rbLatest.Enabled = False
        Me.rbLatest.Location = New System.Drawing.Point(15, 93)
        Me.rbLatest.Name = "rbLatest"
        Me.rbLatest.Size = New System.Drawing.Size(92, 17)
        Me.rbLatest.TabIndex = 3
        Me.rbLatest.TabStop = True
        Me.rbLatest.Text = "Latest Update"
        Me.rbLatest.UseVisualStyleBackColor = True
        '
        'rbCompany
        '
        Me.rbCompany.AutoSize = True
        Me.rbCompany.Location = New System.Drawing.Point(15, 145)
        Me.rbCompany.Name = "rbCompany"
        Me.rbCompany.Size = New System.Drawing.Size(88, 17)
        Me.rbCompany.TabIndex = 5
        Me.rbCompany.TabStop = True
        Me.rbCompany.Text = "Per Company"
        Me.rbCompany.UseVisualStyleBackColor = True
        '
        'rbAll
        '
        Me.rbAll.AccessibleName = "A"
        Me.rbAll.AutoSize = True
        Me.rbAll.Location = New System.Drawing.Point(15, 17)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(81, 17)
        Me.rbAll.TabIndex = 0
        Me.rbAll.TabStop = True
        Me.rbAll.Text = "All Products"
        Me.rbAll.UseVisualStyleBackColor = True
        '
        'rbSupplier
        '
        Me.rbSupplier.AutoSize = True
        Me.rbSupplier.Location = New System.Drawing.Point(15, 119)
        Me.rbSupplier.Name = "rbSupplier"
        Me.rbSupplier.Size = New System.Drawing.Size(82, 17)
        Me.rbSupplier.TabIndex = 4
        Me.rbSupplier.TabStop = True
        Me.rbSupplier.Text = "Per Supplier"
        Me.rbSupplier.UseVisualStyleBackColor = True
        '
        'rbAllActive
        '
        Me.rbAllActive.AutoSize = True
        Me.rbAllActive.Location = New System.Drawing.Point(15, 44)
        Me.rbAllActive.Name = "rbAllActive"
        Me.rbAllActive.Size = New System.Drawing.Size(117, 17)
        Me.rbAllActive.TabIndex = 1
        Me.rbAllActive.TabStop = True
        Me.rbAllActive.Text = "All Products(Active)"
        Me.rbAllActive.UseVisualStyleBackColor = True
        '
        'rbAllInActive
        '
        Me.rbAllInActive.AutoSize = True
        Me.rbAllInActive.Location = New System.Drawing.Point(15, 69)
        Me.rbAllInActive.Name = "rbAllInActive"
        Me.rbAllInActive.Size = New System.Drawing.Size(128, 17)
        Me.rbAllInActive.TabIndex = 2
        Me.rbAllInActive.TabStop = True
        Me.rbAllInActive.Text = "All Products(In-active)"
        Me.rbAllInActive.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(611, 491)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Control"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtUpdateuserID)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.txtUpdateDate)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.txtUpdateUserName)
        Me.GroupBox5.Location = New System.Drawing.Point(18, 95)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(319, 82)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Last Update Info"
        '
        'txtUpdateuserID
        '
        Me.txtUpdateuserID.BackColor = System.Drawing.Color.White
        Me.txtUpdateuserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUpdateuserID.Enabled = False
        Me.txtUpdateuserID.Location = New System.Drawing.Point(95, 13)
        Me.txtUpdateuserID.Name = "txtUpdateuserID"
        Me.txtUpdateuserID.Size = New System.Drawing.Size(216, 20)
        Me.txtUpdateuserID.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(25, 17)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(43, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "User ID"
        '
        'txtUpdateDate
        '
        Me.txtUpdateDate.BackColor = System.Drawing.Color.White
        Me.txtUpdateDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUpdateDate.Enabled = False
        Me.txtUpdateDate.Location = New System.Drawing.Point(95, 56)
        Me.txtUpdateDate.Name = "txtUpdateDate"
        Me.txtUpdateDate.Size = New System.Drawing.Size(216, 20)
        Me.txtUpdateDate.TabIndex = 5
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(25, 38)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 13)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "User Name"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(25, 58)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(30, 13)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "Date"
        '
        'txtUpdateUserName
        '
        Me.txtUpdateUserName.BackColor = System.Drawing.Color.White
        Me.txtUpdateUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUpdateUserName.Enabled = False
        Me.txtUpdateUserName.Location = New System.Drawing.Point(95, 34)
        Me.txtUpdateUserName.Name = "txtUpdateUserName"
        Me.txtUpdateUserName.Size = New System.Drawing.Size(216, 20)
        Me.txtUpdateUserName.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtCreateUserID)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.txtCreateDate)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.txtCreateUserName)
        Me.GroupBox4.Location = New System.Drawing.Point(18, 11)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(319, 81)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Creation Info"
        '
        'txtCreateUserID
        '
        Me.txtCreateUserID.BackColor = System.Drawing.Color.White
        Me.txtCreateUserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCreateUserID.Enabled = False
        Me.txtCreateUserID.Location = New System.Drawing.Point(95, 11)
        Me.txtCreateUserID.Name = "txtCreateUserID"
        Me.txtCreateUserID.Size = New System.Drawing.Size(216, 20)
        Me.txtCreateUserID.TabIndex = 7
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(26, 16)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(43, 13)
        Me.Label28.TabIndex = 6
        Me.Label28.Text = "User ID"
        '
        'txtCreateDate
        '
        Me.txtCreateDate.BackColor = System.Drawing.Color.White
        Me.txtCreateDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCreateDate.Enabled = False
        Me.txtCreateDate.Location = New System.Drawing.Point(95, 53)
        Me.txtCreateDate.Name = "txtCreateDate"
        Me.txtCreateDate.Size = New System.Drawing.Size(216, 20)
        Me.txtCreateDate.TabIndex = 11
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(26, 37)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 13)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "User Name"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(26, 56)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(30, 13)
        Me.Label26.TabIndex = 10
        Me.Label26.Text = "Date"
        '
        'txtCreateUserName
        '
        Me.txtCreateUserName.BackColor = System.Drawing.Color.White
        Me.txtCreateUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCreateUserName.Enabled = False
        Me.txtCreateUserName.Location = New System.Drawing.Point(95, 32)
        Me.txtCreateUserName.Name = "txtCreateUserName"
        Me.txtCreateUserName.Size = New System.Drawing.Size(216, 20)
        Me.txtCreateUserName.TabIndex = 9
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(18, 380)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(71, 13)
        Me.Label32.TabIndex = 63
        Me.Label32.Text = "Barcode PCS"
        '
        'txtBarcodePcs
        '
        Me.txtBarcodePcs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBarcodePcs.Location = New System.Drawing.Point(123, 374)
        Me.txtBarcodePcs.MaxLength = 50
        Me.txtBarcodePcs.Name = "txtBarcodePcs"
        Me.txtBarcodePcs.Size = New System.Drawing.Size(280, 20)
        Me.txtBarcodePcs.TabIndex = 52
        '
        'frmProduct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 593)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "frmProduct"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product"
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Control.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
