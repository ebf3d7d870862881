Partial Class frmCIS
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCIS))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.pbDti = New System.Windows.Forms.PictureBox()
        Me.pbMayor = New System.Windows.Forms.PictureBox()
        Me.checkDeclaredAccount = New System.Windows.Forms.CheckBox()
        Me.cboTerm = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.cbDTI = New System.Windows.Forms.CheckBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtAreaCode = New System.Windows.Forms.TextBox()
        Me.cbMPermit = New System.Windows.Forms.CheckBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.cNADateApply = New System.Windows.Forms.CheckBox()
        Me.cNADateOrg = New System.Windows.Forms.CheckBox()
        Me.cNABdate = New System.Windows.Forms.CheckBox()
        Me.dateBDate = New System.Windows.Forms.DateTimePicker()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtEadd = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtPathStore = New System.Windows.Forms.TextBox()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.pbStore = New System.Windows.Forms.PictureBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtRcsAcL = New System.Windows.Forms.TextBox()
        Me.txtRcsRcL = New System.Windows.Forms.TextBox()
        Me.txtOwnerTelNo = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtBusstelno = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtWACL = New System.Windows.Forms.TextBox()
        Me.txtWRCL = New System.Windows.Forms.TextBox()
        Me.txtMulti = New System.Windows.Forms.TextBox()
        Me.txtMcode = New System.Windows.Forms.Label()
        Me.txtWye = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtpath2 = New System.Windows.Forms.TextBox()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.cboCategory = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.dateApp = New System.Windows.Forms.DateTimePicker()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.dateOrg = New System.Windows.Forms.DateTimePicker()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtACL = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtrCL = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtSmName = New System.Windows.Forms.TextBox()
        Me.txtSmCode = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cbCInvoice = New System.Windows.Forms.CheckBox()
        Me.cbBussLocation = New System.Windows.Forms.CheckBox()
        Me.cbCCorp = New System.Windows.Forms.CheckBox()
        Me.cbBIR = New System.Windows.Forms.CheckBox()
        Me.cbBStatement = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.pbOwner = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtDesignation = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pbOSign = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtAppName = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTIN = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSEC = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDTI = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtOAdd = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtOName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBussAdd = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBussName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtSContact3 = New System.Windows.Forms.TextBox()
        Me.txtCPerson3 = New System.Windows.Forms.TextBox()
        Me.txtCname3 = New System.Windows.Forms.TextBox()
        Me.txtSContact2 = New System.Windows.Forms.TextBox()
        Me.txtCPerson2 = New System.Windows.Forms.TextBox()
        Me.txtCname2 = New System.Windows.Forms.TextBox()
        Me.txtSContact1 = New System.Windows.Forms.TextBox()
        Me.txtCPerson1 = New System.Windows.Forms.TextBox()
        Me.txtCname1 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txtKAdd3 = New System.Windows.Forms.TextBox()
        Me.txtdesig3 = New System.Windows.Forms.TextBox()
        Me.txtKname3 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txtKAdd2 = New System.Windows.Forms.TextBox()
        Me.txtdesig2 = New System.Windows.Forms.TextBox()
        Me.txtKname2 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtKAdd1 = New System.Windows.Forms.TextBox()
        Me.txtDesig1 = New System.Windows.Forms.TextBox()
        Me.txtKname1 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.pbKSign3 = New System.Windows.Forms.PictureBox()
        Me.pbKSign2 = New System.Windows.Forms.PictureBox()
        Me.pbKSign1 = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.pbBb2 = New System.Windows.Forms.PictureBox()
        Me.pbBa2 = New System.Windows.Forms.PictureBox()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.txtACCno2 = New System.Windows.Forms.TextBox()
        Me.txtBname2 = New System.Windows.Forms.TextBox()
        Me.txtACCno1 = New System.Windows.Forms.TextBox()
        Me.txtBname1 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.pbBb1 = New System.Windows.Forms.PictureBox()
        Me.pbBa1 = New System.Windows.Forms.PictureBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.txtRAdd2 = New System.Windows.Forms.TextBox()
        Me.txtRdesignation2 = New System.Windows.Forms.TextBox()
        Me.txtRname2 = New System.Windows.Forms.TextBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.txtRAdd1 = New System.Windows.Forms.TextBox()
        Me.txtRdesignation1 = New System.Windows.Forms.TextBox()
        Me.txtRName1 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.txtPOAdd2 = New System.Windows.Forms.TextBox()
        Me.txtPODesig2 = New System.Windows.Forms.TextBox()
        Me.txtPOName2 = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.txtPOAdd1 = New System.Windows.Forms.TextBox()
        Me.txtPODesig1 = New System.Windows.Forms.TextBox()
        Me.txtPOName1 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.pbRSign2 = New System.Windows.Forms.PictureBox()
        Me.pbRSign1 = New System.Windows.Forms.PictureBox()
        Me.pbPOSign2 = New System.Windows.Forms.PictureBox()
        Me.pbPOSign1 = New System.Windows.Forms.PictureBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtLdateModi = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtCdate = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtCUserName = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtCuserID = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.pbDti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMayor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbStore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.pbOwner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbOSign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.pbKSign3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbKSign2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbKSign1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.pbBb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBa2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBa1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.pbRSign2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRSign1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPOSign2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPOSign1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button19)
        Me.Panel1.Controls.Add(Me.Button14)
        Me.Panel1.Controls.Add(Me.Button13)
        Me.Panel1.Controls.Add(Me.Button12)
        Me.Panel1.Controls.Add(Me.Button11)
        Me.Panel1.Controls.Add(Me.Button10)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 608)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Panel1.Size = New System.Drawing.Size(916, 32)
        Me.Panel1.TabIndex = 1
        '
        'Button19
        '
        Me.Button19.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button19.Location = New System.Drawing.Point(160, 3)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(80, 29)
        Me.Button19.TabIndex = 5
        Me.Button19.Text = "&Previe&w"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button14.Location = New System.Drawing.Point(80, 3)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(80, 29)
        Me.Button14.TabIndex = 4
        Me.Button14.Text = "&List"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button13.Location = New System.Drawing.Point(0, 3)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(80, 29)
        Me.Button13.TabIndex = 3
        Me.Button13.Text = "&New"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button12.Location = New System.Drawing.Point(631, 3)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(95, 29)
        Me.Button12.TabIndex = 2
        Me.Button12.Text = "E&xit"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button11.Location = New System.Drawing.Point(726, 3)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(95, 29)
        Me.Button11.TabIndex = 1
        Me.Button11.Text = "&Delete"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button10.Location = New System.Drawing.Point(821, 3)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(95, 29)
        Me.Button10.TabIndex = 0
        Me.Button10.Text = "&Save"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(916, 605)
        Me.Panel2.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(916, 605)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label62)
        Me.TabPage1.Controls.Add(Me.Label61)
        Me.TabPage1.Controls.Add(Me.Button22)
        Me.TabPage1.Controls.Add(Me.Button21)
        Me.TabPage1.Controls.Add(Me.pbDti)
        Me.TabPage1.Controls.Add(Me.pbMayor)
        Me.TabPage1.Controls.Add(Me.checkDeclaredAccount)
        Me.TabPage1.Controls.Add(Me.cboTerm)
        Me.TabPage1.Controls.Add(Me.Label60)
        Me.TabPage1.Controls.Add(Me.cbDTI)
        Me.TabPage1.Controls.Add(Me.txtCity)
        Me.TabPage1.Controls.Add(Me.txtAreaCode)
        Me.TabPage1.Controls.Add(Me.cbMPermit)
        Me.TabPage1.Controls.Add(Me.Label58)
        Me.TabPage1.Controls.Add(Me.cNADateApply)
        Me.TabPage1.Controls.Add(Me.cNADateOrg)
        Me.TabPage1.Controls.Add(Me.cNABdate)
        Me.TabPage1.Controls.Add(Me.dateBDate)
        Me.TabPage1.Controls.Add(Me.Label59)
        Me.TabPage1.Controls.Add(Me.txtEadd)
        Me.TabPage1.Controls.Add(Me.Label57)
        Me.TabPage1.Controls.Add(Me.txtPathStore)
        Me.TabPage1.Controls.Add(Me.Button20)
        Me.TabPage1.Controls.Add(Me.pbStore)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Controls.Add(Me.txtRcsAcL)
        Me.TabPage1.Controls.Add(Me.txtRcsRcL)
        Me.TabPage1.Controls.Add(Me.txtOwnerTelNo)
        Me.TabPage1.Controls.Add(Me.Label55)
        Me.TabPage1.Controls.Add(Me.txtBusstelno)
        Me.TabPage1.Controls.Add(Me.Label54)
        Me.TabPage1.Controls.Add(Me.Label53)
        Me.TabPage1.Controls.Add(Me.Label52)
        Me.TabPage1.Controls.Add(Me.txtWACL)
        Me.TabPage1.Controls.Add(Me.txtWRCL)
        Me.TabPage1.Controls.Add(Me.txtMulti)
        Me.TabPage1.Controls.Add(Me.txtMcode)
        Me.TabPage1.Controls.Add(Me.txtWye)
        Me.TabPage1.Controls.Add(Me.Label51)
        Me.TabPage1.Controls.Add(Me.txtpath2)
        Me.TabPage1.Controls.Add(Me.txtPath)
        Me.TabPage1.Controls.Add(Me.txtCategory)
        Me.TabPage1.Controls.Add(Me.cboCategory)
        Me.TabPage1.Controls.Add(Me.Label50)
        Me.TabPage1.Controls.Add(Me.dateApp)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.dateOrg)
        Me.TabPage1.Controls.Add(Me.txtType)
        Me.TabPage1.Controls.Add(Me.txtRemark)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.Controls.Add(Me.txtACL)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.txtrCL)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.txtSmName)
        Me.TabPage1.Controls.Add(Me.txtSmCode)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.Button5)
        Me.TabPage1.Controls.Add(Me.pbOwner)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.txtDesignation)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.pbOSign)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.txtAppName)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtTIN)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtSEC)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtDTI)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.cboType)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtOAdd)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtOName)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtBussAdd)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtBussName)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtNo)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(908, 579)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(493, 424)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(75, 13)
        Me.Label62.TabIndex = 86
        Me.Label62.Text = "Store's Picture"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(492, 205)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(81, 13)
        Me.Label61.TabIndex = 85
        Me.Label61.Text = "Owner's Picture"
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(835, 421)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(60, 20)
        Me.Button22.TabIndex = 84
        Me.Button22.Text = "Browse"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(835, 200)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(60, 20)
        Me.Button21.TabIndex = 83
        Me.Button21.Text = "Browse"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'pbDti
        '
        Me.pbDti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbDti.Image = My.Resources.Resources.no_image
        Me.pbDti.Location = New System.Drawing.Point(699, 224)
        Me.pbDti.Name = "pbDti"
        Me.pbDti.Size = New System.Drawing.Size(196, 194)
        Me.pbDti.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbDti.TabIndex = 82
        Me.pbDti.TabStop = False
        '
        'pbMayor
        '
        Me.pbMayor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbMayor.Image = My.Resources.Resources.no_image
        Me.pbMayor.Location = New System.Drawing.Point(699, 5)
        Me.pbMayor.Name = "pbMayor"
        Me.pbMayor.Size = New System.Drawing.Size(196, 194)
        Me.pbMayor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbMayor.TabIndex = 81
        Me.pbMayor.TabStop = False
        '
        'checkDeclaredAccount
        '
        Me.checkDeclaredAccount.AutoSize = True
        Me.checkDeclaredAccount.Location = New System.Drawing.Point(129, 556)
        Me.checkDeclaredAccount.Name = "checkDeclaredAccount"
        Me.checkDeclaredAccount.Size = New System.Drawing.Size(112, 17)
        Me.checkDeclaredAccount.TabIndex = 80
        Me.checkDeclaredAccount.Text = "Declared Account"
        Me.checkDeclaredAccount.UseVisualStyleBackColor = True
        '
        'cboTerm
        '
        Me.cboTerm.FormattingEnabled = True
        Me.cboTerm.Location = New System.Drawing.Point(129, 507)
        Me.cboTerm.Name = "cboTerm"
        Me.cboTerm.Size = New System.Drawing.Size(144, 21)
        Me.cboTerm.TabIndex = 78
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(6, 509)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(36, 13)
        Me.Label60.TabIndex = 77
        Me.Label60.Text = "Terms"
        '
        'cbDTI
        '
        Me.cbDTI.AutoSize = True
        Me.cbDTI.Location = New System.Drawing.Point(699, 424)
        Me.cbDTI.Name = "cbDTI"
        Me.cbDTI.Size = New System.Drawing.Size(103, 17)
        Me.cbDTI.TabIndex = 2
        Me.cbDTI.Text = "DTI Registration"
        Me.cbDTI.UseVisualStyleBackColor = True
        '
        'txtCity
        '
        Me.txtCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCity.Enabled = False
        Me.txtCity.Location = New System.Drawing.Point(322, 36)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(143, 20)
        Me.txtCity.TabIndex = 76
        '
        'txtAreaCode
        '
        Me.txtAreaCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAreaCode.Location = New System.Drawing.Point(322, 15)
        Me.txtAreaCode.Name = "txtAreaCode"
        Me.txtAreaCode.Size = New System.Drawing.Size(143, 20)
        Me.txtAreaCode.TabIndex = 75
        '
        'cbMPermit
        '
        Me.cbMPermit.AutoSize = True
        Me.cbMPermit.Location = New System.Drawing.Point(699, 204)
        Me.cbMPermit.Name = "cbMPermit"
        Me.cbMPermit.Size = New System.Drawing.Size(94, 17)
        Me.cbMPermit.TabIndex = 1
        Me.cbMPermit.Text = "Mayor's Permit"
        Me.cbMPermit.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(5, 40)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(79, 13)
        Me.Label58.TabIndex = 74
        Me.Label58.Text = "Customer Code"
        '
        'cNADateApply
        '
        Me.cNADateApply.AutoSize = True
        Me.cNADateApply.Location = New System.Drawing.Point(335, 337)
        Me.cNADateApply.Name = "cNADateApply"
        Me.cNADateApply.Size = New System.Drawing.Size(46, 17)
        Me.cNADateApply.TabIndex = 73
        Me.cNADateApply.Text = "N/A"
        Me.cNADateApply.UseVisualStyleBackColor = True
        '
        'cNADateOrg
        '
        Me.cNADateOrg.AutoSize = True
        Me.cNADateOrg.Location = New System.Drawing.Point(335, 314)
        Me.cNADateOrg.Name = "cNADateOrg"
        Me.cNADateOrg.Size = New System.Drawing.Size(46, 17)
        Me.cNADateOrg.TabIndex = 72
        Me.cNADateOrg.Text = "N/A"
        Me.cNADateOrg.UseVisualStyleBackColor = True
        '
        'cNABdate
        '
        Me.cNABdate.AutoSize = True
        Me.cNABdate.Location = New System.Drawing.Point(335, 208)
        Me.cNABdate.Name = "cNABdate"
        Me.cNABdate.Size = New System.Drawing.Size(46, 17)
        Me.cNABdate.TabIndex = 71
        Me.cNABdate.Text = "N/A"
        Me.cNABdate.UseVisualStyleBackColor = True
        '
        'dateBDate
        '
        Me.dateBDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dateBDate.Location = New System.Drawing.Point(129, 206)
        Me.dateBDate.Name = "dateBDate"
        Me.dateBDate.Size = New System.Drawing.Size(204, 20)
        Me.dateBDate.TabIndex = 70
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(5, 212)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(74, 13)
        Me.Label59.TabIndex = 69
        Me.Label59.Text = "Owner B-Date"
        '
        'txtEadd
        '
        Me.txtEadd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEadd.Location = New System.Drawing.Point(129, 184)
        Me.txtEadd.Name = "txtEadd"
        Me.txtEadd.Size = New System.Drawing.Size(336, 20)
        Me.txtEadd.TabIndex = 68
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(5, 189)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(77, 13)
        Me.Label57.TabIndex = 67
        Me.Label57.Text = "Owner E-ADD."
        '
        'txtPathStore
        '
        Me.txtPathStore.Enabled = False
        Me.txtPathStore.Location = New System.Drawing.Point(615, 420)
        Me.txtPathStore.Name = "txtPathStore"
        Me.txtPathStore.Size = New System.Drawing.Size(12, 20)
        Me.txtPathStore.TabIndex = 66
        Me.txtPathStore.Visible = False
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(631, 419)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(60, 20)
        Me.Button20.TabIndex = 65
        Me.Button20.Text = "Browse"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'pbStore
        '
        Me.pbStore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbStore.Image = My.Resources.Resources.no_image
        Me.pbStore.Location = New System.Drawing.Point(495, 224)
        Me.pbStore.Name = "pbStore"
        Me.pbStore.Size = New System.Drawing.Size(196, 194)
        Me.pbStore.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbStore.TabIndex = 64
        Me.pbStore.TabStop = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(418, 462)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(29, 13)
        Me.Label56.TabIndex = 63
        Me.Label56.Text = "RAP"
        Me.Label56.Visible = False
        '
        'txtRcsAcL
        '
        Me.txtRcsAcL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRcsAcL.Location = New System.Drawing.Point(280, 497)
        Me.txtRcsAcL.Name = "txtRcsAcL"
        Me.txtRcsAcL.Size = New System.Drawing.Size(105, 20)
        Me.txtRcsAcL.TabIndex = 62
        Me.txtRcsAcL.Visible = False
        '
        'txtRcsRcL
        '
        Me.txtRcsRcL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRcsRcL.Location = New System.Drawing.Point(280, 476)
        Me.txtRcsRcL.Name = "txtRcsRcL"
        Me.txtRcsRcL.Size = New System.Drawing.Size(105, 20)
        Me.txtRcsRcL.TabIndex = 61
        Me.txtRcsRcL.Visible = False
        '
        'txtOwnerTelNo
        '
        Me.txtOwnerTelNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOwnerTelNo.Location = New System.Drawing.Point(129, 163)
        Me.txtOwnerTelNo.Name = "txtOwnerTelNo"
        Me.txtOwnerTelNo.Size = New System.Drawing.Size(164, 20)
        Me.txtOwnerTelNo.TabIndex = 60
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(5, 168)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(74, 13)
        Me.Label55.TabIndex = 59
        Me.Label55.Text = "Owner Tel no."
        '
        'txtBusstelno
        '
        Me.txtBusstelno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBusstelno.Location = New System.Drawing.Point(129, 100)
        Me.txtBusstelno.Name = "txtBusstelno"
        Me.txtBusstelno.Size = New System.Drawing.Size(219, 20)
        Me.txtBusstelno.TabIndex = 58
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(5, 104)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(71, 13)
        Me.Label54.TabIndex = 57
        Me.Label54.Text = "Buss. Tel No."
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(319, 462)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(29, 13)
        Me.Label53.TabIndex = 56
        Me.Label53.Text = "RCS"
        Me.Label53.Visible = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(286, 461)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(45, 13)
        Me.Label52.TabIndex = 55
        Me.Label52.Text = "RUPRA"
        Me.Label52.Visible = False
        '
        'txtWACL
        '
        Me.txtWACL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWACL.Location = New System.Drawing.Point(386, 497)
        Me.txtWACL.Name = "txtWACL"
        Me.txtWACL.Size = New System.Drawing.Size(105, 20)
        Me.txtWACL.TabIndex = 54
        Me.txtWACL.Visible = False
        '
        'txtWRCL
        '
        Me.txtWRCL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWRCL.Location = New System.Drawing.Point(386, 476)
        Me.txtWRCL.Name = "txtWRCL"
        Me.txtWRCL.Size = New System.Drawing.Size(105, 20)
        Me.txtWRCL.TabIndex = 53
        Me.txtWRCL.Visible = False
        '
        'txtMulti
        '
        Me.txtMulti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMulti.Location = New System.Drawing.Point(129, 36)
        Me.txtMulti.Name = "txtMulti"
        Me.txtMulti.Size = New System.Drawing.Size(122, 20)
        Me.txtMulti.TabIndex = 52
        '
        'txtMcode
        '
        Me.txtMcode.AutoSize = True
        Me.txtMcode.Location = New System.Drawing.Point(266, 19)
        Me.txtMcode.Name = "txtMcode"
        Me.txtMcode.Size = New System.Drawing.Size(57, 13)
        Me.txtMcode.TabIndex = 51
        Me.txtMcode.Text = "Area Code"
        '
        'txtWye
        '
        Me.txtWye.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWye.Location = New System.Drawing.Point(467, 15)
        Me.txtWye.Name = "txtWye"
        Me.txtWye.Size = New System.Drawing.Size(22, 20)
        Me.txtWye.TabIndex = 50
        Me.txtWye.Visible = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(254, 39)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(71, 13)
        Me.Label51.TabIndex = 49
        Me.Label51.Text = "City/Province"
        '
        'txtpath2
        '
        Me.txtpath2.Enabled = False
        Me.txtpath2.Location = New System.Drawing.Point(431, 399)
        Me.txtpath2.Name = "txtpath2"
        Me.txtpath2.Size = New System.Drawing.Size(27, 20)
        Me.txtpath2.TabIndex = 48
        Me.txtpath2.Visible = False
        '
        'txtPath
        '
        Me.txtPath.Enabled = False
        Me.txtPath.Location = New System.Drawing.Point(620, 200)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(10, 20)
        Me.txtPath.TabIndex = 46
        Me.txtPath.Visible = False
        '
        'txtCategory
        '
        Me.txtCategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCategory.Enabled = False
        Me.txtCategory.Location = New System.Drawing.Point(214, 249)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(197, 20)
        Me.txtCategory.TabIndex = 45
        '
        'cboCategory
        '
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Location = New System.Drawing.Point(129, 248)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(84, 21)
        Me.cboCategory.TabIndex = 44
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(6, 253)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(85, 13)
        Me.Label50.TabIndex = 43
        Me.Label50.Text = "Kind of Business"
        '
        'dateApp
        '
        Me.dateApp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dateApp.Location = New System.Drawing.Point(129, 336)
        Me.dateApp.Name = "dateApp"
        Me.dateApp.Size = New System.Drawing.Size(204, 20)
        Me.dateApp.TabIndex = 42
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(6, 339)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(59, 13)
        Me.Label49.TabIndex = 41
        Me.Label49.Text = "Date Apply"
        '
        'dateOrg
        '
        Me.dateOrg.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dateOrg.Location = New System.Drawing.Point(129, 313)
        Me.dateOrg.Name = "dateOrg"
        Me.dateOrg.Size = New System.Drawing.Size(204, 20)
        Me.dateOrg.TabIndex = 40
        '
        'txtType
        '
        Me.txtType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtType.Enabled = False
        Me.txtType.Location = New System.Drawing.Point(214, 228)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(197, 20)
        Me.txtType.TabIndex = 39
        '
        'txtRemark
        '
        Me.txtRemark.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemark.Location = New System.Drawing.Point(129, 530)
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(314, 20)
        Me.txtRemark.TabIndex = 38
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(6, 532)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(49, 13)
        Me.Label48.TabIndex = 37
        Me.Label48.Text = "Remarks"
        '
        'txtACL
        '
        Me.txtACL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtACL.Location = New System.Drawing.Point(129, 485)
        Me.txtACL.Name = "txtACL"
        Me.txtACL.Size = New System.Drawing.Size(145, 20)
        Me.txtACL.TabIndex = 36
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 487)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(82, 13)
        Me.Label41.TabIndex = 35
        Me.Label41.Text = "App. Credit Line"
        '
        'txtrCL
        '
        Me.txtrCL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtrCL.Location = New System.Drawing.Point(129, 464)
        Me.txtrCL.Name = "txtrCL"
        Me.txtrCL.Size = New System.Drawing.Size(145, 20)
        Me.txtrCL.TabIndex = 34
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(6, 466)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(83, 13)
        Me.Label40.TabIndex = 33
        Me.Label40.Text = "Rec. Credit Line"
        '
        'txtSmName
        '
        Me.txtSmName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSmName.Enabled = False
        Me.txtSmName.Location = New System.Drawing.Point(194, 442)
        Me.txtSmName.Name = "txtSmName"
        Me.txtSmName.Size = New System.Drawing.Size(231, 20)
        Me.txtSmName.TabIndex = 32
        '
        'txtSmCode
        '
        Me.txtSmCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSmCode.Location = New System.Drawing.Point(129, 442)
        Me.txtSmCode.Name = "txtSmCode"
        Me.txtSmCode.Size = New System.Drawing.Size(66, 20)
        Me.txtSmCode.TabIndex = 31
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(5, 447)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(51, 13)
        Me.Label39.TabIndex = 30
        Me.Label39.Text = "SM Code"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cbCInvoice)
        Me.Panel3.Controls.Add(Me.cbBussLocation)
        Me.Panel3.Controls.Add(Me.cbCCorp)
        Me.Panel3.Controls.Add(Me.cbBIR)
        Me.Panel3.Controls.Add(Me.cbBStatement)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Location = New System.Drawing.Point(496, 461)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(190, 119)
        Me.Panel3.TabIndex = 29
        '
        'cbCInvoice
        '
        Me.cbCInvoice.AutoSize = True
        Me.cbCInvoice.Location = New System.Drawing.Point(6, 25)
        Me.cbCInvoice.Name = "cbCInvoice"
        Me.cbCInvoice.Size = New System.Drawing.Size(128, 17)
        Me.cbCInvoice.TabIndex = 7
        Me.cbCInvoice.Text = "Copy of credit invoice"
        Me.cbCInvoice.UseVisualStyleBackColor = True
        '
        'cbBussLocation
        '
        Me.cbBussLocation.AutoSize = True
        Me.cbBussLocation.Location = New System.Drawing.Point(6, 88)
        Me.cbBussLocation.Name = "cbBussLocation"
        Me.cbBussLocation.Size = New System.Drawing.Size(156, 17)
        Me.cbBussLocation.TabIndex = 6
        Me.cbBussLocation.Text = "Sketch of business location"
        Me.cbBussLocation.UseVisualStyleBackColor = True
        '
        'cbCCorp
        '
        Me.cbCCorp.AutoSize = True
        Me.cbCCorp.Location = New System.Drawing.Point(6, 56)
        Me.cbCCorp.Name = "cbCCorp"
        Me.cbCCorp.Size = New System.Drawing.Size(113, 17)
        Me.cbCCorp.TabIndex = 5
        Me.cbCCorp.Text = "Certificate of Corp."
        Me.cbCCorp.UseVisualStyleBackColor = True
        '
        'cbBIR
        '
        Me.cbBIR.AutoSize = True
        Me.cbBIR.Location = New System.Drawing.Point(6, 72)
        Me.cbBIR.Name = "cbBIR"
        Me.cbBIR.Size = New System.Drawing.Size(100, 17)
        Me.cbBIR.TabIndex = 4
        Me.cbBIR.Text = "B.I.R Certificate"
        Me.cbBIR.UseVisualStyleBackColor = True
        '
        'cbBStatement
        '
        Me.cbBStatement.AutoSize = True
        Me.cbBStatement.Location = New System.Drawing.Point(6, 40)
        Me.cbBStatement.Name = "cbBStatement"
        Me.cbBStatement.Size = New System.Drawing.Size(170, 17)
        Me.cbBStatement.TabIndex = 3
        Me.cbBStatement.Text = "Photocopy of bank statements"
        Me.cbBStatement.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 7)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Additional Documents"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(631, 200)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(60, 20)
        Me.Button5.TabIndex = 28
        Me.Button5.Text = "Browse"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'pbOwner
        '
        Me.pbOwner.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbOwner.Image = My.Resources.Resources.no_image
        Me.pbOwner.Location = New System.Drawing.Point(495, 5)
        Me.pbOwner.Name = "pbOwner"
        Me.pbOwner.Size = New System.Drawing.Size(196, 194)
        Me.pbOwner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbOwner.TabIndex = 27
        Me.pbOwner.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(428, 420)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(52, 20)
        Me.Button1.TabIndex = 26
        Me.Button1.Text = "Browse"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtDesignation
        '
        Me.txtDesignation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesignation.Location = New System.Drawing.Point(129, 378)
        Me.txtDesignation.Name = "txtDesignation"
        Me.txtDesignation.Size = New System.Drawing.Size(296, 20)
        Me.txtDesignation.TabIndex = 25
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(5, 383)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Designation"
        '
        'pbOSign
        '
        Me.pbOSign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbOSign.Location = New System.Drawing.Point(129, 399)
        Me.pbOSign.Name = "pbOSign"
        Me.pbOSign.Size = New System.Drawing.Size(296, 42)
        Me.pbOSign.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbOSign.TabIndex = 23
        Me.pbOSign.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 410)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 13)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Signiture"
        '
        'txtAppName
        '
        Me.txtAppName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAppName.Location = New System.Drawing.Point(129, 357)
        Me.txtAppName.Name = "txtAppName"
        Me.txtAppName.Size = New System.Drawing.Size(296, 20)
        Me.txtAppName.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 363)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Name of Applicant"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 319)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Date Organize"
        '
        'txtTIN
        '
        Me.txtTIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTIN.Location = New System.Drawing.Point(129, 292)
        Me.txtTIN.Name = "txtTIN"
        Me.txtTIN.Size = New System.Drawing.Size(204, 20)
        Me.txtTIN.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 295)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "TIN No."
        '
        'txtSEC
        '
        Me.txtSEC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEC.Location = New System.Drawing.Point(322, 270)
        Me.txtSEC.Name = "txtSEC"
        Me.txtSEC.Size = New System.Drawing.Size(143, 20)
        Me.txtSEC.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(246, 274)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "SEC Reg. No."
        '
        'txtDTI
        '
        Me.txtDTI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDTI.Location = New System.Drawing.Point(129, 270)
        Me.txtDTI.Name = "txtDTI"
        Me.txtDTI.Size = New System.Drawing.Size(110, 20)
        Me.txtDTI.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 272)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "DTI Reg. No."
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(129, 227)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(84, 21)
        Me.cboType.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 232)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Bussiness Type"
        '
        'txtOAdd
        '
        Me.txtOAdd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOAdd.Location = New System.Drawing.Point(129, 142)
        Me.txtOAdd.Name = "txtOAdd"
        Me.txtOAdd.Size = New System.Drawing.Size(336, 20)
        Me.txtOAdd.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 147)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Home Address"
        '
        'txtOName
        '
        Me.txtOName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOName.Location = New System.Drawing.Point(129, 121)
        Me.txtOName.Name = "txtOName"
        Me.txtOName.Size = New System.Drawing.Size(336, 20)
        Me.txtOName.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Owner's Name"
        '
        'txtBussAdd
        '
        Me.txtBussAdd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBussAdd.Location = New System.Drawing.Point(129, 79)
        Me.txtBussAdd.Name = "txtBussAdd"
        Me.txtBussAdd.Size = New System.Drawing.Size(336, 20)
        Me.txtBussAdd.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Complete Buss. Address"
        '
        'txtBussName
        '
        Me.txtBussName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBussName.Location = New System.Drawing.Point(129, 58)
        Me.txtBussName.Name = "txtBussName"
        Me.txtBussName.Size = New System.Drawing.Size(336, 20)
        Me.txtBussName.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Business Name"
        '
        'txtNo
        '
        Me.txtNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNo.Location = New System.Drawing.Point(129, 15)
        Me.txtNo.Name = "txtNo"
        Me.txtNo.Size = New System.Drawing.Size(122, 20)
        Me.txtNo.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Customer Ref. #"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtSContact3)
        Me.TabPage2.Controls.Add(Me.txtCPerson3)
        Me.TabPage2.Controls.Add(Me.txtCname3)
        Me.TabPage2.Controls.Add(Me.txtSContact2)
        Me.TabPage2.Controls.Add(Me.txtCPerson2)
        Me.TabPage2.Controls.Add(Me.txtCname2)
        Me.TabPage2.Controls.Add(Me.txtSContact1)
        Me.TabPage2.Controls.Add(Me.txtCPerson1)
        Me.TabPage2.Controls.Add(Me.txtCname1)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.txtKAdd3)
        Me.TabPage2.Controls.Add(Me.txtdesig3)
        Me.TabPage2.Controls.Add(Me.txtKname3)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.txtKAdd2)
        Me.TabPage2.Controls.Add(Me.txtdesig2)
        Me.TabPage2.Controls.Add(Me.txtKname2)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.txtKAdd1)
        Me.TabPage2.Controls.Add(Me.txtDesig1)
        Me.TabPage2.Controls.Add(Me.txtKname1)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.pbKSign3)
        Me.TabPage2.Controls.Add(Me.pbKSign2)
        Me.TabPage2.Controls.Add(Me.pbKSign1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(908, 579)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Operation"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtSContact3
        '
        Me.txtSContact3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSContact3.Location = New System.Drawing.Point(447, 286)
        Me.txtSContact3.Name = "txtSContact3"
        Me.txtSContact3.Size = New System.Drawing.Size(190, 20)
        Me.txtSContact3.TabIndex = 32
        '
        'txtCPerson3
        '
        Me.txtCPerson3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPerson3.Location = New System.Drawing.Point(242, 286)
        Me.txtCPerson3.Name = "txtCPerson3"
        Me.txtCPerson3.Size = New System.Drawing.Size(203, 20)
        Me.txtCPerson3.TabIndex = 31
        '
        'txtCname3
        '
        Me.txtCname3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCname3.Location = New System.Drawing.Point(9, 286)
        Me.txtCname3.Name = "txtCname3"
        Me.txtCname3.Size = New System.Drawing.Size(231, 20)
        Me.txtCname3.TabIndex = 30
        '
        'txtSContact2
        '
        Me.txtSContact2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSContact2.Location = New System.Drawing.Point(447, 264)
        Me.txtSContact2.Name = "txtSContact2"
        Me.txtSContact2.Size = New System.Drawing.Size(190, 20)
        Me.txtSContact2.TabIndex = 29
        '
        'txtCPerson2
        '
        Me.txtCPerson2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPerson2.Location = New System.Drawing.Point(242, 264)
        Me.txtCPerson2.Name = "txtCPerson2"
        Me.txtCPerson2.Size = New System.Drawing.Size(203, 20)
        Me.txtCPerson2.TabIndex = 28
        '
        'txtCname2
        '
        Me.txtCname2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCname2.Location = New System.Drawing.Point(9, 264)
        Me.txtCname2.Name = "txtCname2"
        Me.txtCname2.Size = New System.Drawing.Size(231, 20)
        Me.txtCname2.TabIndex = 27
        '
        'txtSContact1
        '
        Me.txtSContact1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSContact1.Location = New System.Drawing.Point(447, 241)
        Me.txtSContact1.Name = "txtSContact1"
        Me.txtSContact1.Size = New System.Drawing.Size(190, 20)
        Me.txtSContact1.TabIndex = 26
        '
        'txtCPerson1
        '
        Me.txtCPerson1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPerson1.Location = New System.Drawing.Point(242, 241)
        Me.txtCPerson1.Name = "txtCPerson1"
        Me.txtCPerson1.Size = New System.Drawing.Size(203, 20)
        Me.txtCPerson1.TabIndex = 25
        '
        'txtCname1
        '
        Me.txtCname1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCname1.Location = New System.Drawing.Point(9, 241)
        Me.txtCname1.Name = "txtCname1"
        Me.txtCname1.Size = New System.Drawing.Size(231, 20)
        Me.txtCname1.TabIndex = 24
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(523, 225)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(61, 13)
        Me.Label20.TabIndex = 23
        Me.Label20.Text = "Contact No"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(314, 225)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 13)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "Contact Person"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(79, 225)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(82, 13)
        Me.Label22.TabIndex = 21
        Me.Label22.Text = "Company Name"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 205)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(138, 16)
        Me.Label19.TabIndex = 20
        Me.Label19.Text = "MAJOR SUPPLIER"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(616, 159)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(50, 20)
        Me.Button4.TabIndex = 19
        Me.Button4.Text = "Browse"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'txtKAdd3
        '
        Me.txtKAdd3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKAdd3.Location = New System.Drawing.Point(254, 152)
        Me.txtKAdd3.Name = "txtKAdd3"
        Me.txtKAdd3.Size = New System.Drawing.Size(195, 20)
        Me.txtKAdd3.TabIndex = 17
        '
        'txtdesig3
        '
        Me.txtdesig3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtdesig3.Location = New System.Drawing.Point(162, 152)
        Me.txtdesig3.Name = "txtdesig3"
        Me.txtdesig3.Size = New System.Drawing.Size(91, 20)
        Me.txtdesig3.TabIndex = 16
        '
        'txtKname3
        '
        Me.txtKname3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKname3.Location = New System.Drawing.Point(6, 152)
        Me.txtKname3.Name = "txtKname3"
        Me.txtKname3.Size = New System.Drawing.Size(155, 20)
        Me.txtKname3.TabIndex = 15
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(616, 114)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(50, 20)
        Me.Button3.TabIndex = 14
        Me.Button3.Text = "Browse"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'txtKAdd2
        '
        Me.txtKAdd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKAdd2.Location = New System.Drawing.Point(254, 107)
        Me.txtKAdd2.Name = "txtKAdd2"
        Me.txtKAdd2.Size = New System.Drawing.Size(195, 20)
        Me.txtKAdd2.TabIndex = 12
        '
        'txtdesig2
        '
        Me.txtdesig2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtdesig2.Location = New System.Drawing.Point(162, 107)
        Me.txtdesig2.Name = "txtdesig2"
        Me.txtdesig2.Size = New System.Drawing.Size(91, 20)
        Me.txtdesig2.TabIndex = 11
        '
        'txtKname2
        '
        Me.txtKname2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKname2.Location = New System.Drawing.Point(6, 107)
        Me.txtKname2.Name = "txtKname2"
        Me.txtKname2.Size = New System.Drawing.Size(155, 20)
        Me.txtKname2.TabIndex = 10
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(616, 69)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(50, 20)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Browse"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtKAdd1
        '
        Me.txtKAdd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKAdd1.Location = New System.Drawing.Point(254, 62)
        Me.txtKAdd1.Name = "txtKAdd1"
        Me.txtKAdd1.Size = New System.Drawing.Size(195, 20)
        Me.txtKAdd1.TabIndex = 7
        '
        'txtDesig1
        '
        Me.txtDesig1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesig1.Location = New System.Drawing.Point(162, 62)
        Me.txtDesig1.Name = "txtDesig1"
        Me.txtDesig1.Size = New System.Drawing.Size(91, 20)
        Me.txtDesig1.TabIndex = 6
        '
        'txtKname1
        '
        Me.txtKname1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKname1.Location = New System.Drawing.Point(6, 62)
        Me.txtKname1.Name = "txtKname1"
        Me.txtKname1.Size = New System.Drawing.Size(155, 20)
        Me.txtKname1.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(500, 35)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Signature"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(325, 47)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Address"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(179, 47)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Designation"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(66, 46)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Name"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(247, 16)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "KEY OFFICER AND DIRECTORIES"
        '
        'pbKSign3
        '
        Me.pbKSign3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbKSign3.Location = New System.Drawing.Point(455, 140)
        Me.pbKSign3.Name = "pbKSign3"
        Me.pbKSign3.Size = New System.Drawing.Size(155, 39)
        Me.pbKSign3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbKSign3.TabIndex = 18
        Me.pbKSign3.TabStop = False
        '
        'pbKSign2
        '
        Me.pbKSign2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbKSign2.Location = New System.Drawing.Point(455, 95)
        Me.pbKSign2.Name = "pbKSign2"
        Me.pbKSign2.Size = New System.Drawing.Size(155, 39)
        Me.pbKSign2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbKSign2.TabIndex = 13
        Me.pbKSign2.TabStop = False
        '
        'pbKSign1
        '
        Me.pbKSign1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbKSign1.Location = New System.Drawing.Point(455, 50)
        Me.pbKSign1.Name = "pbKSign1"
        Me.pbKSign1.Size = New System.Drawing.Size(155, 39)
        Me.pbKSign1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbKSign1.TabIndex = 8
        Me.pbKSign1.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.pbBb2)
        Me.TabPage3.Controls.Add(Me.pbBa2)
        Me.TabPage3.Controls.Add(Me.Button17)
        Me.TabPage3.Controls.Add(Me.Button18)
        Me.TabPage3.Controls.Add(Me.Button16)
        Me.TabPage3.Controls.Add(Me.Button15)
        Me.TabPage3.Controls.Add(Me.txtACCno2)
        Me.TabPage3.Controls.Add(Me.txtBname2)
        Me.TabPage3.Controls.Add(Me.txtACCno1)
        Me.TabPage3.Controls.Add(Me.txtBname1)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.pbBb1)
        Me.TabPage3.Controls.Add(Me.pbBa1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(908, 579)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Financial"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'pbBb2
        '
        Me.pbBb2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbBb2.Image = CType(resources.GetObject("pbBb2.Image"), System.Drawing.Image)
        Me.pbBb2.Location = New System.Drawing.Point(464, 124)
        Me.pbBb2.Name = "pbBb2"
        Me.pbBb2.Size = New System.Drawing.Size(155, 39)
        Me.pbBb2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbBb2.TabIndex = 23
        Me.pbBb2.TabStop = False
        '
        'pbBa2
        '
        Me.pbBa2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbBa2.Image = CType(resources.GetObject("pbBa2.Image"), System.Drawing.Image)
        Me.pbBa2.Location = New System.Drawing.Point(464, 79)
        Me.pbBa2.Name = "pbBa2"
        Me.pbBa2.Size = New System.Drawing.Size(155, 39)
        Me.pbBa2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbBa2.TabIndex = 22
        Me.pbBa2.TabStop = False
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(620, 141)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(50, 22)
        Me.Button17.TabIndex = 21
        Me.Button17.Text = "Browse"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(620, 96)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(50, 22)
        Me.Button18.TabIndex = 20
        Me.Button18.Text = "Browse"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(406, 141)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(50, 22)
        Me.Button16.TabIndex = 15
        Me.Button16.Text = "Browse"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(406, 96)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(50, 22)
        Me.Button15.TabIndex = 14
        Me.Button15.Text = "Browse"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'txtACCno2
        '
        Me.txtACCno2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtACCno2.Location = New System.Drawing.Point(149, 134)
        Me.txtACCno2.Name = "txtACCno2"
        Me.txtACCno2.Size = New System.Drawing.Size(95, 20)
        Me.txtACCno2.TabIndex = 11
        '
        'txtBname2
        '
        Me.txtBname2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBname2.Location = New System.Drawing.Point(3, 134)
        Me.txtBname2.Name = "txtBname2"
        Me.txtBname2.Size = New System.Drawing.Size(143, 20)
        Me.txtBname2.TabIndex = 10
        '
        'txtACCno1
        '
        Me.txtACCno1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtACCno1.Location = New System.Drawing.Point(149, 88)
        Me.txtACCno1.Name = "txtACCno1"
        Me.txtACCno1.Size = New System.Drawing.Size(95, 20)
        Me.txtACCno1.TabIndex = 7
        '
        'txtBname1
        '
        Me.txtBname1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBname1.Location = New System.Drawing.Point(3, 88)
        Me.txtBname1.Name = "txtBname1"
        Me.txtBname1.Size = New System.Drawing.Size(143, 20)
        Me.txtBname1.TabIndex = 6
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(520, 53)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(62, 13)
        Me.Label28.TabIndex = 5
        Me.Label28.Text = "Signitory (2)"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(297, 53)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(62, 13)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "Signitory (1)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(168, 53)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(67, 13)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "Account No."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(59, 53)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(63, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Bank Name"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(15, 25)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(144, 16)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "BANK REFERENCE"
        '
        'pbBb1
        '
        Me.pbBb1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbBb1.Image = CType(resources.GetObject("pbBb1.Image"), System.Drawing.Image)
        Me.pbBb1.Location = New System.Drawing.Point(250, 124)
        Me.pbBb1.Name = "pbBb1"
        Me.pbBb1.Size = New System.Drawing.Size(155, 39)
        Me.pbBb1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbBb1.TabIndex = 19
        Me.pbBb1.TabStop = False
        '
        'pbBa1
        '
        Me.pbBa1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbBa1.Image = CType(resources.GetObject("pbBa1.Image"), System.Drawing.Image)
        Me.pbBa1.Location = New System.Drawing.Point(250, 79)
        Me.pbBa1.Name = "pbBa1"
        Me.pbBa1.Size = New System.Drawing.Size(155, 39)
        Me.pbBa1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbBa1.TabIndex = 18
        Me.pbBa1.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Button6)
        Me.TabPage4.Controls.Add(Me.txtRAdd2)
        Me.TabPage4.Controls.Add(Me.txtRdesignation2)
        Me.TabPage4.Controls.Add(Me.txtRname2)
        Me.TabPage4.Controls.Add(Me.Button9)
        Me.TabPage4.Controls.Add(Me.txtRAdd1)
        Me.TabPage4.Controls.Add(Me.txtRdesignation1)
        Me.TabPage4.Controls.Add(Me.txtRName1)
        Me.TabPage4.Controls.Add(Me.Label34)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.Label37)
        Me.TabPage4.Controls.Add(Me.Label38)
        Me.TabPage4.Controls.Add(Me.Button7)
        Me.TabPage4.Controls.Add(Me.txtPOAdd2)
        Me.TabPage4.Controls.Add(Me.txtPODesig2)
        Me.TabPage4.Controls.Add(Me.txtPOName2)
        Me.TabPage4.Controls.Add(Me.Button8)
        Me.TabPage4.Controls.Add(Me.txtPOAdd1)
        Me.TabPage4.Controls.Add(Me.txtPODesig1)
        Me.TabPage4.Controls.Add(Me.txtPOName1)
        Me.TabPage4.Controls.Add(Me.Label29)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Controls.Add(Me.Label32)
        Me.TabPage4.Controls.Add(Me.Label33)
        Me.TabPage4.Controls.Add(Me.pbRSign2)
        Me.TabPage4.Controls.Add(Me.pbRSign1)
        Me.TabPage4.Controls.Add(Me.pbPOSign2)
        Me.TabPage4.Controls.Add(Me.pbPOSign1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(908, 579)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Speciment"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(607, 252)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(50, 20)
        Me.Button6.TabIndex = 49
        Me.Button6.Text = "Browse"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'txtRAdd2
        '
        Me.txtRAdd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRAdd2.Location = New System.Drawing.Point(258, 245)
        Me.txtRAdd2.Name = "txtRAdd2"
        Me.txtRAdd2.Size = New System.Drawing.Size(190, 20)
        Me.txtRAdd2.TabIndex = 47
        '
        'txtRdesignation2
        '
        Me.txtRdesignation2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRdesignation2.Location = New System.Drawing.Point(165, 245)
        Me.txtRdesignation2.Name = "txtRdesignation2"
        Me.txtRdesignation2.Size = New System.Drawing.Size(90, 20)
        Me.txtRdesignation2.TabIndex = 46
        '
        'txtRname2
        '
        Me.txtRname2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRname2.Location = New System.Drawing.Point(6, 245)
        Me.txtRname2.Name = "txtRname2"
        Me.txtRname2.Size = New System.Drawing.Size(155, 20)
        Me.txtRname2.TabIndex = 45
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(607, 207)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(50, 20)
        Me.Button9.TabIndex = 44
        Me.Button9.Text = "Browse"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'txtRAdd1
        '
        Me.txtRAdd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRAdd1.Location = New System.Drawing.Point(258, 200)
        Me.txtRAdd1.Name = "txtRAdd1"
        Me.txtRAdd1.Size = New System.Drawing.Size(190, 20)
        Me.txtRAdd1.TabIndex = 42
        '
        'txtRdesignation1
        '
        Me.txtRdesignation1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRdesignation1.Location = New System.Drawing.Point(165, 200)
        Me.txtRdesignation1.Name = "txtRdesignation1"
        Me.txtRdesignation1.Size = New System.Drawing.Size(90, 20)
        Me.txtRdesignation1.TabIndex = 41
        '
        'txtRName1
        '
        Me.txtRName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRName1.Location = New System.Drawing.Point(6, 200)
        Me.txtRName1.Name = "txtRName1"
        Me.txtRName1.Size = New System.Drawing.Size(155, 20)
        Me.txtRName1.TabIndex = 40
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(500, 173)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 13)
        Me.Label34.TabIndex = 39
        Me.Label34.Text = "Signature"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(325, 185)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(45, 13)
        Me.Label35.TabIndex = 38
        Me.Label35.Text = "Address"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(179, 185)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(63, 13)
        Me.Label36.TabIndex = 37
        Me.Label36.Text = "Designation"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(66, 184)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(35, 13)
        Me.Label37.TabIndex = 36
        Me.Label37.Text = "Name"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(6, 161)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(359, 16)
        Me.Label38.TabIndex = 35
        Me.Label38.Text = "AUTHORIZED PERSON TO RECEIVE DELIVERIES"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(607, 109)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(50, 20)
        Me.Button7.TabIndex = 34
        Me.Button7.Text = "Browse"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'txtPOAdd2
        '
        Me.txtPOAdd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPOAdd2.Location = New System.Drawing.Point(258, 102)
        Me.txtPOAdd2.Name = "txtPOAdd2"
        Me.txtPOAdd2.Size = New System.Drawing.Size(190, 20)
        Me.txtPOAdd2.TabIndex = 32
        '
        'txtPODesig2
        '
        Me.txtPODesig2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPODesig2.Location = New System.Drawing.Point(164, 102)
        Me.txtPODesig2.Name = "txtPODesig2"
        Me.txtPODesig2.Size = New System.Drawing.Size(91, 20)
        Me.txtPODesig2.TabIndex = 31
        '
        'txtPOName2
        '
        Me.txtPOName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPOName2.Location = New System.Drawing.Point(6, 102)
        Me.txtPOName2.Name = "txtPOName2"
        Me.txtPOName2.Size = New System.Drawing.Size(155, 20)
        Me.txtPOName2.TabIndex = 30
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(607, 64)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(50, 20)
        Me.Button8.TabIndex = 29
        Me.Button8.Text = "Browse"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'txtPOAdd1
        '
        Me.txtPOAdd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPOAdd1.Location = New System.Drawing.Point(258, 57)
        Me.txtPOAdd1.Name = "txtPOAdd1"
        Me.txtPOAdd1.Size = New System.Drawing.Size(190, 20)
        Me.txtPOAdd1.TabIndex = 27
        '
        'txtPODesig1
        '
        Me.txtPODesig1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPODesig1.Location = New System.Drawing.Point(164, 57)
        Me.txtPODesig1.Name = "txtPODesig1"
        Me.txtPODesig1.Size = New System.Drawing.Size(91, 20)
        Me.txtPODesig1.TabIndex = 26
        '
        'txtPOName1
        '
        Me.txtPOName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPOName1.Location = New System.Drawing.Point(6, 57)
        Me.txtPOName1.Name = "txtPOName1"
        Me.txtPOName1.Size = New System.Drawing.Size(155, 20)
        Me.txtPOName1.TabIndex = 25
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(500, 30)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(52, 13)
        Me.Label29.TabIndex = 24
        Me.Label29.Text = "Signature"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(325, 42)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(45, 13)
        Me.Label30.TabIndex = 23
        Me.Label30.Text = "Address"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(179, 42)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(63, 13)
        Me.Label31.TabIndex = 22
        Me.Label31.Text = "Designation"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(66, 41)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(35, 13)
        Me.Label32.TabIndex = 21
        Me.Label32.Text = "Name"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(5, 18)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(480, 16)
        Me.Label33.TabIndex = 20
        Me.Label33.Text = "NAME AND SPECIMENT SIGNATURE TO SIGN PURCHASE ORDER"
        '
        'pbRSign2
        '
        Me.pbRSign2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbRSign2.Image = CType(resources.GetObject("pbRSign2.Image"), System.Drawing.Image)
        Me.pbRSign2.Location = New System.Drawing.Point(455, 234)
        Me.pbRSign2.Name = "pbRSign2"
        Me.pbRSign2.Size = New System.Drawing.Size(146, 39)
        Me.pbRSign2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbRSign2.TabIndex = 48
        Me.pbRSign2.TabStop = False
        '
        'pbRSign1
        '
        Me.pbRSign1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbRSign1.Image = CType(resources.GetObject("pbRSign1.Image"), System.Drawing.Image)
        Me.pbRSign1.Location = New System.Drawing.Point(455, 188)
        Me.pbRSign1.Name = "pbRSign1"
        Me.pbRSign1.Size = New System.Drawing.Size(146, 39)
        Me.pbRSign1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbRSign1.TabIndex = 43
        Me.pbRSign1.TabStop = False
        '
        'pbPOSign2
        '
        Me.pbPOSign2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbPOSign2.Image = CType(resources.GetObject("pbPOSign2.Image"), System.Drawing.Image)
        Me.pbPOSign2.Location = New System.Drawing.Point(455, 90)
        Me.pbPOSign2.Name = "pbPOSign2"
        Me.pbPOSign2.Size = New System.Drawing.Size(146, 39)
        Me.pbPOSign2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbPOSign2.TabIndex = 33
        Me.pbPOSign2.TabStop = False
        '
        'pbPOSign1
        '
        Me.pbPOSign1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbPOSign1.Image = CType(resources.GetObject("pbPOSign1.Image"), System.Drawing.Image)
        Me.pbPOSign1.Location = New System.Drawing.Point(455, 45)
        Me.pbPOSign1.Name = "pbPOSign1"
        Me.pbPOSign1.Size = New System.Drawing.Size(146, 39)
        Me.pbPOSign1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbPOSign1.TabIndex = 28
        Me.pbPOSign1.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.txtUserName)
        Me.TabPage6.Controls.Add(Me.Label46)
        Me.TabPage6.Controls.Add(Me.txtUserID)
        Me.TabPage6.Controls.Add(Me.Label47)
        Me.TabPage6.Controls.Add(Me.txtLdateModi)
        Me.TabPage6.Controls.Add(Me.Label45)
        Me.TabPage6.Controls.Add(Me.txtCdate)
        Me.TabPage6.Controls.Add(Me.Label44)
        Me.TabPage6.Controls.Add(Me.txtCUserName)
        Me.TabPage6.Controls.Add(Me.Label43)
        Me.TabPage6.Controls.Add(Me.txtCuserID)
        Me.TabPage6.Controls.Add(Me.Label42)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(908, 579)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Control"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'txtUserName
        '
        Me.txtUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserName.Enabled = False
        Me.txtUserName.Location = New System.Drawing.Point(121, 154)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(282, 20)
        Me.txtUserName.TabIndex = 11
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(12, 161)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(57, 13)
        Me.Label46.TabIndex = 10
        Me.Label46.Text = "UserName"
        '
        'txtUserID
        '
        Me.txtUserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserID.Enabled = False
        Me.txtUserID.Location = New System.Drawing.Point(121, 131)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(282, 20)
        Me.txtUserID.TabIndex = 9
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(12, 138)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(38, 13)
        Me.Label47.TabIndex = 8
        Me.Label47.Text = "UserId"
        '
        'txtLdateModi
        '
        Me.txtLdateModi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLdateModi.Enabled = False
        Me.txtLdateModi.Location = New System.Drawing.Point(121, 108)
        Me.txtLdateModi.Name = "txtLdateModi"
        Me.txtLdateModi.Size = New System.Drawing.Size(179, 20)
        Me.txtLdateModi.TabIndex = 7
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(12, 115)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(96, 13)
        Me.Label45.TabIndex = 6
        Me.Label45.Text = "Last Date Modified"
        '
        'txtCdate
        '
        Me.txtCdate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCdate.Enabled = False
        Me.txtCdate.Location = New System.Drawing.Point(121, 23)
        Me.txtCdate.Name = "txtCdate"
        Me.txtCdate.Size = New System.Drawing.Size(179, 20)
        Me.txtCdate.TabIndex = 5
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(12, 30)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(37, 13)
        Me.Label44.TabIndex = 4
        Me.Label44.Text = "CDate"
        '
        'txtCUserName
        '
        Me.txtCUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCUserName.Enabled = False
        Me.txtCUserName.Location = New System.Drawing.Point(121, 69)
        Me.txtCUserName.Name = "txtCUserName"
        Me.txtCUserName.Size = New System.Drawing.Size(282, 20)
        Me.txtCUserName.TabIndex = 3
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(12, 76)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(64, 13)
        Me.Label43.TabIndex = 2
        Me.Label43.Text = "CUserName"
        '
        'txtCuserID
        '
        Me.txtCuserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCuserID.Enabled = False
        Me.txtCuserID.Location = New System.Drawing.Point(121, 46)
        Me.txtCuserID.Name = "txtCuserID"
        Me.txtCuserID.Size = New System.Drawing.Size(282, 20)
        Me.txtCuserID.TabIndex = 1
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(12, 53)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(47, 13)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "CUserID"
        '
        'frmCIS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(922, 643)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmCIS"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Information Sheet"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.pbDti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMayor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbStore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.pbOwner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbOSign, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.pbKSign3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbKSign2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbKSign1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.pbBb2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBa2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBa1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.pbRSign2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRSign1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPOSign2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPOSign1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
