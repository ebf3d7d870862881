<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVoucher
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRef = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSpcode = New System.Windows.Forms.TextBox()
        Me.txtSpname = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboBank = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCheck = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtCheck = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dgPayables = New System.Windows.Forms.DataGridView()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dgAdjustments = New System.Windows.Forms.DataGridView()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDebit = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCredit = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtPayable = New System.Windows.Forms.TextBox()
        Me.dgList = New System.Windows.Forms.DataGridView()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPost = New System.Windows.Forms.Button()
        Me.btnSign = New System.Windows.Forms.Button()
        Me.btnUnsign = New System.Windows.Forms.Button()
        Me.btnRelease = New System.Windows.Forms.Button()
        Me.btnReopen = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        CType(Me.dgPayables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgAdjustments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Voucher No"
        Me.Label1.AutoSize = True
        '
        'txtRef
        '
        Me.txtRef.Location = New System.Drawing.Point(110, 9)
        Me.txtRef.Name = "txtRef"
        Me.txtRef.Size = New System.Drawing.Size(150, 20)
        Me.txtRef.TabIndex = 1
        Me.txtRef.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(280, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Date"
        Me.Label2.AutoSize = True
        '
        'dtDate
        '
        Me.dtDate.Location = New System.Drawing.Point(340, 9)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.Size = New System.Drawing.Size(110, 20)
        Me.dtDate.TabIndex = 3
        Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(470, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Status"
        Me.Label3.AutoSize = True
        '
        'txtStatus
        '
        Me.txtStatus.Location = New System.Drawing.Point(530, 9)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(110, 20)
        Me.txtStatus.TabIndex = 5
        Me.txtStatus.Text = ""
        Me.txtStatus.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Payee"
        Me.Label4.AutoSize = True
        '
        'txtSpcode
        '
        Me.txtSpcode.Location = New System.Drawing.Point(110, 35)
        Me.txtSpcode.Name = "txtSpcode"
        Me.txtSpcode.Size = New System.Drawing.Size(150, 20)
        Me.txtSpcode.TabIndex = 7
        Me.txtSpcode.Text = ""
        '
        'txtSpname
        '
        Me.txtSpname.Location = New System.Drawing.Point(270, 35)
        Me.txtSpname.Name = "txtSpname"
        Me.txtSpname.Size = New System.Drawing.Size(370, 20)
        Me.txtSpname.TabIndex = 8
        Me.txtSpname.Text = ""
        Me.txtSpname.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Bank"
        Me.Label5.AutoSize = True
        '
        'cboBank
        '
        Me.cboBank.Location = New System.Drawing.Point(110, 61)
        Me.cboBank.Name = "cboBank"
        Me.cboBank.Size = New System.Drawing.Size(250, 21)
        Me.cboBank.TabIndex = 10
        Me.cboBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(370, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Check No"
        Me.Label6.AutoSize = True
        '
        'txtCheck
        '
        Me.txtCheck.Location = New System.Drawing.Point(430, 61)
        Me.txtCheck.Name = "txtCheck"
        Me.txtCheck.Size = New System.Drawing.Size(110, 20)
        Me.txtCheck.TabIndex = 12
        Me.txtCheck.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(550, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Check Date"
        Me.Label7.AutoSize = True
        '
        'dtCheck
        '
        Me.dtCheck.Location = New System.Drawing.Point(620, 61)
        Me.dtCheck.Name = "dtCheck"
        Me.dtCheck.Size = New System.Drawing.Size(110, 20)
        Me.dtCheck.TabIndex = 14
        Me.dtCheck.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Remarks"
        Me.Label8.AutoSize = True
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(110, 87)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(630, 20)
        Me.txtRemarks.TabIndex = 16
        Me.txtRemarks.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Payables"
        Me.Label9.AutoSize = True
        '
        'dgPayables
        '
        Me.dgPayables.Location = New System.Drawing.Point(10, 130)
        Me.dgPayables.Name = "dgPayables"
        Me.dgPayables.Size = New System.Drawing.Size(430, 200)
        Me.dgPayables.TabIndex = 18
        Me.dgPayables.AllowUserToAddRows = False
        Me.dgPayables.AllowUserToDeleteRows = False
        Me.dgPayables.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(450, 114)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Adjustments"
        Me.Label10.AutoSize = True
        '
        'dgAdjustments
        '
        Me.dgAdjustments.Location = New System.Drawing.Point(450, 130)
        Me.dgAdjustments.Name = "dgAdjustments"
        Me.dgAdjustments.Size = New System.Drawing.Size(440, 200)
        Me.dgAdjustments.TabIndex = 20
        Me.dgAdjustments.AllowUserToAddRows = False
        Me.dgAdjustments.AllowUserToDeleteRows = False
        Me.dgAdjustments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 341)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Amount"
        Me.Label11.AutoSize = True
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(70, 338)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(110, 20)
        Me.txtAmount.TabIndex = 22
        Me.txtAmount.Text = ""
        Me.txtAmount.ReadOnly = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(190, 341)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Debit"
        Me.Label12.AutoSize = True
        '
        'txtDebit
        '
        Me.txtDebit.Location = New System.Drawing.Point(230, 338)
        Me.txtDebit.Name = "txtDebit"
        Me.txtDebit.Size = New System.Drawing.Size(110, 20)
        Me.txtDebit.TabIndex = 24
        Me.txtDebit.Text = ""
        Me.txtDebit.ReadOnly = True
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(350, 341)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 13)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Credit"
        Me.Label13.AutoSize = True
        '
        'txtCredit
        '
        Me.txtCredit.Location = New System.Drawing.Point(390, 338)
        Me.txtCredit.Name = "txtCredit"
        Me.txtCredit.Size = New System.Drawing.Size(110, 20)
        Me.txtCredit.TabIndex = 26
        Me.txtCredit.Text = ""
        Me.txtCredit.ReadOnly = True
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(510, 341)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 13)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Payable"
        Me.Label14.AutoSize = True
        '
        'txtPayable
        '
        Me.txtPayable.Location = New System.Drawing.Point(570, 338)
        Me.txtPayable.Name = "txtPayable"
        Me.txtPayable.Size = New System.Drawing.Size(120, 20)
        Me.txtPayable.TabIndex = 28
        Me.txtPayable.Text = ""
        Me.txtPayable.ReadOnly = True
        '
        'dgList
        '
        Me.dgList.Location = New System.Drawing.Point(10, 366)
        Me.dgList.Name = "dgList"
        Me.dgList.Size = New System.Drawing.Size(880, 200)
        Me.dgList.TabIndex = 29
        Me.dgList.AllowUserToAddRows = False
        Me.dgList.AllowUserToDeleteRows = False
        Me.dgList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgList.ReadOnly = True
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(10, 578)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 30)
        Me.btnNew.TabIndex = 30
        Me.btnNew.Text = "&New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(90, 578)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 30)
        Me.btnSave.TabIndex = 31
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(170, 578)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 30)
        Me.btnDelete.TabIndex = 32
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnPost
        '
        Me.btnPost.Location = New System.Drawing.Point(250, 578)
        Me.btnPost.Name = "btnPost"
        Me.btnPost.Size = New System.Drawing.Size(75, 30)
        Me.btnPost.TabIndex = 33
        Me.btnPost.Text = "&Post"
        Me.btnPost.UseVisualStyleBackColor = True
        '
        'btnSign
        '
        Me.btnSign.Location = New System.Drawing.Point(330, 578)
        Me.btnSign.Name = "btnSign"
        Me.btnSign.Size = New System.Drawing.Size(75, 30)
        Me.btnSign.TabIndex = 34
        Me.btnSign.Text = "S&ign"
        Me.btnSign.UseVisualStyleBackColor = True
        '
        'btnUnsign
        '
        Me.btnUnsign.Location = New System.Drawing.Point(410, 578)
        Me.btnUnsign.Name = "btnUnsign"
        Me.btnUnsign.Size = New System.Drawing.Size(75, 30)
        Me.btnUnsign.TabIndex = 35
        Me.btnUnsign.Text = "&Unsign"
        Me.btnUnsign.UseVisualStyleBackColor = True
        '
        'btnRelease
        '
        Me.btnRelease.Location = New System.Drawing.Point(490, 578)
        Me.btnRelease.Name = "btnRelease"
        Me.btnRelease.Size = New System.Drawing.Size(75, 30)
        Me.btnRelease.TabIndex = 36
        Me.btnRelease.Text = "&Release"
        Me.btnRelease.UseVisualStyleBackColor = True
        '
        'btnReopen
        '
        Me.btnReopen.Location = New System.Drawing.Point(570, 578)
        Me.btnReopen.Name = "btnReopen"
        Me.btnReopen.Size = New System.Drawing.Size(75, 30)
        Me.btnReopen.TabIndex = 37
        Me.btnReopen.Text = "Re&open"
        Me.btnReopen.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(650, 578)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 30)
        Me.btnCancel.TabIndex = 38
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(730, 578)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 30)
        Me.btnPrint.TabIndex = 39
        Me.btnPrint.Text = "P&rint"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(810, 578)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 30)
        Me.btnExit.TabIndex = 40
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'frmVoucher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 620)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtRef)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSpcode)
        Me.Controls.Add(Me.txtSpname)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboBank)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCheck)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dtCheck)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.dgPayables)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.dgAdjustments)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtDebit)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtCredit)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtPayable)
        Me.Controls.Add(Me.dgList)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnPost)
        Me.Controls.Add(Me.btnSign)
        Me.Controls.Add(Me.btnUnsign)
        Me.Controls.Add(Me.btnRelease)
        Me.Controls.Add(Me.btnReopen)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnExit)
        Me.Name = "frmVoucher"
        Me.Text = "Check Voucher"
        CType(Me.dgPayables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgAdjustments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRef As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSpcode As System.Windows.Forms.TextBox
    Friend WithEvents txtSpname As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboBank As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCheck As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtCheck As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dgPayables As System.Windows.Forms.DataGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dgAdjustments As System.Windows.Forms.DataGridView
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDebit As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCredit As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPayable As System.Windows.Forms.TextBox
    Friend WithEvents dgList As System.Windows.Forms.DataGridView
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnPost As System.Windows.Forms.Button
    Friend WithEvents btnSign As System.Windows.Forms.Button
    Friend WithEvents btnUnsign As System.Windows.Forms.Button
    Friend WithEvents btnRelease As System.Windows.Forms.Button
    Friend WithEvents btnReopen As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
