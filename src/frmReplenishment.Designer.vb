<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReplenishment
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
        Me.lblSupplier = New System.Windows.Forms.Label()
        Me.cboSupplier = New System.Windows.Forms.ComboBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.dtDate = New System.Windows.Forms.DateTimePicker()
        Me.lblBase = New System.Windows.Forms.Label()
        Me.cboBase = New System.Windows.Forms.ComboBox()
        Me.dtFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtTo = New System.Windows.Forms.DateTimePicker()
        Me.lblWeeks = New System.Windows.Forms.Label()
        Me.txtWeeks = New System.Windows.Forms.TextBox()
        Me.lblProjection = New System.Windows.Forms.Label()
        Me.txtProjection = New System.Windows.Forms.TextBox()
        Me.lblBuffer = New System.Windows.Forms.Label()
        Me.txtBuffer = New System.Windows.Forms.TextBox()
        Me.cboSaved = New System.Windows.Forms.ComboBox()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.Data = New System.Windows.Forms.DataGridView()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnGenerate = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnCreatePO = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        CType(Me.Data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSupplier
        '
        Me.lblSupplier.Location = New System.Drawing.Point(10, 12)
        Me.lblSupplier.Name = "lblSupplier"
        Me.lblSupplier.Size = New System.Drawing.Size(80, 20)
        Me.lblSupplier.TabIndex = 0
        Me.lblSupplier.Text = "Supplier"
        '
        'cboSupplier
        '
        Me.cboSupplier.Location = New System.Drawing.Point(95, 10)
        Me.cboSupplier.Name = "cboSupplier"
        Me.cboSupplier.Size = New System.Drawing.Size(120, 21)
        Me.cboSupplier.TabIndex = 1
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(230, 12)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(50, 20)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(285, 10)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(200, 20)
        Me.txtName.TabIndex = 3
        '
        'dtDate
        '
        Me.dtDate.Location = New System.Drawing.Point(500, 10)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.Size = New System.Drawing.Size(100, 20)
        Me.dtDate.TabIndex = 4
        Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'lblBase
        '
        Me.lblBase.Location = New System.Drawing.Point(10, 42)
        Me.lblBase.Name = "lblBase"
        Me.lblBase.Size = New System.Drawing.Size(80, 20)
        Me.lblBase.TabIndex = 5
        Me.lblBase.Text = "Base on"
        '
        'cboBase
        '
        Me.cboBase.Location = New System.Drawing.Point(95, 40)
        Me.cboBase.Name = "cboBase"
        Me.cboBase.Size = New System.Drawing.Size(120, 21)
        Me.cboBase.TabIndex = 6
        Me.cboBase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBase.Items.AddRange(New Object() {"BUFFER", "OFFTAKE", "OFFTAKE PER WEEK"})
        '
        'dtFrom
        '
        Me.dtFrom.Location = New System.Drawing.Point(230, 40)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(100, 20)
        Me.dtFrom.TabIndex = 7
        Me.dtFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'dtTo
        '
        Me.dtTo.Location = New System.Drawing.Point(340, 40)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(100, 20)
        Me.dtTo.TabIndex = 8
        Me.dtTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'lblWeeks
        '
        Me.lblWeeks.Location = New System.Drawing.Point(450, 42)
        Me.lblWeeks.Name = "lblWeeks"
        Me.lblWeeks.Size = New System.Drawing.Size(45, 20)
        Me.lblWeeks.TabIndex = 9
        Me.lblWeeks.Text = "Weeks"
        '
        'txtWeeks
        '
        Me.txtWeeks.Location = New System.Drawing.Point(500, 40)
        Me.txtWeeks.Name = "txtWeeks"
        Me.txtWeeks.Size = New System.Drawing.Size(40, 20)
        Me.txtWeeks.TabIndex = 10
        Me.txtWeeks.Text = "4"
        '
        'lblProjection
        '
        Me.lblProjection.Location = New System.Drawing.Point(10, 72)
        Me.lblProjection.Name = "lblProjection"
        Me.lblProjection.Size = New System.Drawing.Size(80, 20)
        Me.lblProjection.TabIndex = 11
        Me.lblProjection.Text = "Projection %"
        '
        'txtProjection
        '
        Me.txtProjection.Location = New System.Drawing.Point(95, 70)
        Me.txtProjection.Name = "txtProjection"
        Me.txtProjection.Size = New System.Drawing.Size(60, 20)
        Me.txtProjection.TabIndex = 12
        Me.txtProjection.Text = "0"
        '
        'lblBuffer
        '
        Me.lblBuffer.Location = New System.Drawing.Point(170, 72)
        Me.lblBuffer.Name = "lblBuffer"
        Me.lblBuffer.Size = New System.Drawing.Size(90, 20)
        Me.lblBuffer.TabIndex = 13
        Me.lblBuffer.Text = "Buffer override"
        '
        'txtBuffer
        '
        Me.txtBuffer.Location = New System.Drawing.Point(265, 70)
        Me.txtBuffer.Name = "txtBuffer"
        Me.txtBuffer.Size = New System.Drawing.Size(60, 20)
        Me.txtBuffer.TabIndex = 14
        Me.txtBuffer.Text = "0"
        '
        'cboSaved
        '
        Me.cboSaved.Location = New System.Drawing.Point(340, 70)
        Me.cboSaved.Name = "cboSaved"
        Me.cboSaved.Size = New System.Drawing.Size(200, 21)
        Me.cboSaved.TabIndex = 15
        Me.cboSaved.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(550, 68)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(80, 25)
        Me.btnOpen.TabIndex = 16
        Me.btnOpen.Text = "&Open"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'Data
        '
        Me.Data.Location = New System.Drawing.Point(10, 100)
        Me.Data.Name = "Data"
        Me.Data.Size = New System.Drawing.Size(760, 330)
        Me.Data.TabIndex = 17
        Me.Data.AllowUserToAddRows = False
        Me.Data.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(10, 440)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(90, 30)
        Me.btnNew.TabIndex = 18
        Me.btnNew.Text = "&New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnGenerate
        '
        Me.btnGenerate.Location = New System.Drawing.Point(105, 440)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(90, 30)
        Me.btnGenerate.TabIndex = 19
        Me.btnGenerate.Text = "&Generate"
        Me.btnGenerate.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(200, 440)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 30)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(295, 440)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 30)
        Me.btnDelete.TabIndex = 21
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnCreatePO
        '
        Me.btnCreatePO.Location = New System.Drawing.Point(390, 440)
        Me.btnCreatePO.Name = "btnCreatePO"
        Me.btnCreatePO.Size = New System.Drawing.Size(90, 30)
        Me.btnCreatePO.TabIndex = 22
        Me.btnCreatePO.Text = "Create &PO"
        Me.btnCreatePO.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(680, 440)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(90, 30)
        Me.btnExit.TabIndex = 23
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'frmReplenishment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 480)
        Me.Controls.Add(Me.lblSupplier)
        Me.Controls.Add(Me.cboSupplier)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.dtDate)
        Me.Controls.Add(Me.lblBase)
        Me.Controls.Add(Me.cboBase)
        Me.Controls.Add(Me.dtFrom)
        Me.Controls.Add(Me.dtTo)
        Me.Controls.Add(Me.lblWeeks)
        Me.Controls.Add(Me.txtWeeks)
        Me.Controls.Add(Me.lblProjection)
        Me.Controls.Add(Me.txtProjection)
        Me.Controls.Add(Me.lblBuffer)
        Me.Controls.Add(Me.txtBuffer)
        Me.Controls.Add(Me.cboSaved)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.Data)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnGenerate)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCreatePO)
        Me.Controls.Add(Me.btnExit)
        Me.Name = "frmReplenishment"
        Me.Text = "Replenishment"
        CType(Me.Data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblSupplier As System.Windows.Forms.Label
    Friend WithEvents cboSupplier As System.Windows.Forms.ComboBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblBase As System.Windows.Forms.Label
    Friend WithEvents cboBase As System.Windows.Forms.ComboBox
    Friend WithEvents dtFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblWeeks As System.Windows.Forms.Label
    Friend WithEvents txtWeeks As System.Windows.Forms.TextBox
    Friend WithEvents lblProjection As System.Windows.Forms.Label
    Friend WithEvents txtProjection As System.Windows.Forms.TextBox
    Friend WithEvents lblBuffer As System.Windows.Forms.Label
    Friend WithEvents txtBuffer As System.Windows.Forms.TextBox
    Friend WithEvents cboSaved As System.Windows.Forms.ComboBox
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents Data As System.Windows.Forms.DataGridView
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnGenerate As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnCreatePO As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
