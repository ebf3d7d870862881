<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBank
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboAccount = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAccountNumber = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAccountName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDepositForm = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDepositForm2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDepositForm3 = New System.Windows.Forms.TextBox()
        Me.chkCustomerBank = New System.Windows.Forms.CheckBox()
        Me.Data = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.Data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtCode)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtName)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtBranch)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtAddress)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.cboAccount)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtAccountNumber)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtAccountName)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtDepositForm)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtDepositForm2)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtDepositForm3)
        Me.Panel1.Controls.Add(Me.chkCustomerBank)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(615, 300)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Code"
        '
        'txtCode
        '
        Me.txtCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCode.MaxLength = 20
        Me.txtCode.Location = New System.Drawing.Point(120, 10)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.TabIndex = 1
        Me.txtCode.Size = New System.Drawing.Size(130, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Name"
        '
        'txtName
        '
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName.MaxLength = 100
        Me.txtName.Location = New System.Drawing.Point(120, 36)
        Me.txtName.Name = "txtName"
        Me.txtName.TabIndex = 2
        Me.txtName.Size = New System.Drawing.Size(300, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Branch"
        '
        'txtBranch
        '
        Me.txtBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBranch.MaxLength = 100
        Me.txtBranch.Location = New System.Drawing.Point(120, 62)
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.TabIndex = 3
        Me.txtBranch.Size = New System.Drawing.Size(300, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Address"
        '
        'txtAddress
        '
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress.MaxLength = 255
        Me.txtAddress.Location = New System.Drawing.Point(120, 88)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.TabIndex = 4
        Me.txtAddress.Size = New System.Drawing.Size(450, 20)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Account"
        '
        'cboAccount
        '
        Me.cboAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccount.Location = New System.Drawing.Point(120, 114)
        Me.cboAccount.Name = "cboAccount"
        Me.cboAccount.TabIndex = 5
        Me.cboAccount.Size = New System.Drawing.Size(300, 21)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 143)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Account Number"
        '
        'txtAccountNumber
        '
        Me.txtAccountNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccountNumber.MaxLength = 50
        Me.txtAccountNumber.Location = New System.Drawing.Point(120, 140)
        Me.txtAccountNumber.Name = "txtAccountNumber"
        Me.txtAccountNumber.TabIndex = 6
        Me.txtAccountNumber.Size = New System.Drawing.Size(200, 20)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 169)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Account Name"
        '
        'txtAccountName
        '
        Me.txtAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccountName.MaxLength = 100
        Me.txtAccountName.Location = New System.Drawing.Point(120, 166)
        Me.txtAccountName.Name = "txtAccountName"
        Me.txtAccountName.TabIndex = 7
        Me.txtAccountName.Size = New System.Drawing.Size(300, 20)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 195)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Deposit Form"
        '
        'txtDepositForm
        '
        Me.txtDepositForm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDepositForm.MaxLength = 100
        Me.txtDepositForm.Location = New System.Drawing.Point(120, 192)
        Me.txtDepositForm.Name = "txtDepositForm"
        Me.txtDepositForm.TabIndex = 8
        Me.txtDepositForm.Size = New System.Drawing.Size(200, 20)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 221)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Deposit Form 2"
        '
        'txtDepositForm2
        '
        Me.txtDepositForm2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDepositForm2.MaxLength = 100
        Me.txtDepositForm2.Location = New System.Drawing.Point(120, 218)
        Me.txtDepositForm2.Name = "txtDepositForm2"
        Me.txtDepositForm2.TabIndex = 9
        Me.txtDepositForm2.Size = New System.Drawing.Size(200, 20)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 247)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Deposit Form 3"
        '
        'txtDepositForm3
        '
        Me.txtDepositForm3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDepositForm3.MaxLength = 100
        Me.txtDepositForm3.Location = New System.Drawing.Point(120, 244)
        Me.txtDepositForm3.Name = "txtDepositForm3"
        Me.txtDepositForm3.TabIndex = 10
        Me.txtDepositForm3.Size = New System.Drawing.Size(200, 20)
        '
        'chkCustomerBank
        '
        Me.chkCustomerBank.Location = New System.Drawing.Point(12, 270)
        Me.chkCustomerBank.Name = "chkCustomerBank"
        Me.chkCustomerBank.TabIndex = 11
        Me.chkCustomerBank.AutoSize = True
        Me.chkCustomerBank.Text = "Customer bank"
        Me.chkCustomerBank.UseVisualStyleBackColor = True
        '
        'Data
        '
        Me.Data.AllowUserToAddRows = False
        Me.Data.AllowUserToDeleteRows = False
        Me.Data.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Data.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Data.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Data.Name = "Data"
        Me.Data.MultiSelect = False
        Me.Data.ReadOnly = True
        Me.Data.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Data.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel2.Size = New System.Drawing.Size(615, 36)
        Me.Panel2.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 28)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "&Delete"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 28)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "&New"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 28)
        Me.Button5.TabIndex = 3
        Me.Button5.Text = "E&xit"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'frmBank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 600)
        Me.Controls.Add(Me.Data)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmBank"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bank"
        CType(Me.Data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents txtCode As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtName As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtBranch As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtAddress As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cboAccount As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtAccountNumber As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtAccountName As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtDepositForm As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtDepositForm2 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtDepositForm3 As TextBox
    Friend WithEvents chkCustomerBank As CheckBox
    Friend WithEvents Data As DataGridView
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button5 As Button
End Class
