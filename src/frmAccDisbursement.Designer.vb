<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccDisbursement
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
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.Data = New System.Windows.Forms.DataGridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPayable = New System.Windows.Forms.TextBox()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnSign = New System.Windows.Forms.Button()
        Me.btnRelease = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnReopen = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        CType(Me.Data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Reference"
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
        Me.Label8.Text = "Note"
        Me.Label8.AutoSize = True
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(110, 87)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(630, 20)
        Me.txtNote.TabIndex = 16
        Me.txtNote.Text = ""
        '
        'Data
        '
        Me.Data.Location = New System.Drawing.Point(10, 115)
        Me.Data.Name = "Data"
        Me.Data.Size = New System.Drawing.Size(780, 300)
        Me.Data.TabIndex = 17
        Me.Data.AllowUserToAddRows = False
        Me.Data.AllowUserToDeleteRows = False
        Me.Data.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Data.AllowUserToAddRows = True
        Me.Data.AllowUserToDeleteRows = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(560, 425)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Payable"
        Me.Label9.AutoSize = True
        '
        'txtPayable
        '
        Me.txtPayable.Location = New System.Drawing.Point(620, 422)
        Me.txtPayable.Name = "txtPayable"
        Me.txtPayable.Size = New System.Drawing.Size(120, 20)
        Me.txtPayable.TabIndex = 19
        Me.txtPayable.Text = ""
        Me.txtPayable.ReadOnly = True
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(10, 455)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(80, 30)
        Me.btnNew.TabIndex = 20
        Me.btnNew.Text = "&New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(95, 455)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 30)
        Me.btnSave.TabIndex = 21
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(180, 455)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 30)
        Me.btnDelete.TabIndex = 22
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnSign
        '
        Me.btnSign.Location = New System.Drawing.Point(265, 455)
        Me.btnSign.Name = "btnSign"
        Me.btnSign.Size = New System.Drawing.Size(80, 30)
        Me.btnSign.TabIndex = 23
        Me.btnSign.Text = "S&ign"
        Me.btnSign.UseVisualStyleBackColor = True
        '
        'btnRelease
        '
        Me.btnRelease.Location = New System.Drawing.Point(350, 455)
        Me.btnRelease.Name = "btnRelease"
        Me.btnRelease.Size = New System.Drawing.Size(80, 30)
        Me.btnRelease.TabIndex = 24
        Me.btnRelease.Text = "&Release"
        Me.btnRelease.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(435, 455)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 25
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnReopen
        '
        Me.btnReopen.Location = New System.Drawing.Point(520, 455)
        Me.btnReopen.Name = "btnReopen"
        Me.btnReopen.Size = New System.Drawing.Size(80, 30)
        Me.btnReopen.TabIndex = 26
        Me.btnReopen.Text = "Re&open"
        Me.btnReopen.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(710, 455)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 27
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'frmAccDisbursement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 500)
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
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.Data)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtPayable)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSign)
        Me.Controls.Add(Me.btnRelease)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnReopen)
        Me.Controls.Add(Me.btnExit)
        Me.Name = "frmAccDisbursement"
        Me.Text = "Cash Disbursement"
        CType(Me.Data, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents Data As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPayable As System.Windows.Forms.TextBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnSign As System.Windows.Forms.Button
    Friend WithEvents btnRelease As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnReopen As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
