<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayablePerCompany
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
        Me.Date1 = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboCompany = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Data = New System.Windows.Forms.DataGridView()
        Me.LabelT = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.Data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Cutoff"
        Me.Label1.AutoSize = True
        '
        'Date1
        '
        Me.Date1.Location = New System.Drawing.Point(60, 10)
        Me.Date1.Name = "Date1"
        Me.Date1.Size = New System.Drawing.Size(110, 20)
        Me.Date1.TabIndex = 1
        Me.Date1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(180, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Company"
        Me.Label4.AutoSize = True
        '
        'cboCompany
        '
        Me.cboCompany.Location = New System.Drawing.Point(235, 10)
        Me.cboCompany.Name = "cboCompany"
        Me.cboCompany.Size = New System.Drawing.Size(200, 21)
        Me.cboCompany.TabIndex = 3
        Me.cboCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(500, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 27)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "&Generate"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Data
        '
        Me.Data.Location = New System.Drawing.Point(10, 70)
        Me.Data.Name = "Data"
        Me.Data.Size = New System.Drawing.Size(780, 330)
        Me.Data.TabIndex = 5
        Me.Data.AllowUserToAddRows = False
        Me.Data.AllowUserToDeleteRows = False
        Me.Data.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Data.ReadOnly = True
        Me.Data.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        '
        'LabelT
        '
        Me.LabelT.Location = New System.Drawing.Point(440, 417)
        Me.LabelT.Name = "LabelT"
        Me.LabelT.Size = New System.Drawing.Size(40, 13)
        Me.LabelT.TabIndex = 6
        Me.LabelT.Text = "Total"
        Me.LabelT.AutoSize = True
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(480, 414)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(110, 20)
        Me.txtTotal.TabIndex = 7
        Me.txtTotal.Text = ""
        Me.txtTotal.ReadOnly = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(700, 410)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 30)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "E&xit"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmPayablePerCompany
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Date1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboCompany)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Data)
        Me.Controls.Add(Me.LabelT)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.Button1)
        Me.Name = "frmPayablePerCompany"
        Me.Text = "Payable per Company"
        CType(Me.Data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Date1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Data As System.Windows.Forms.DataGridView
    Friend WithEvents LabelT As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
