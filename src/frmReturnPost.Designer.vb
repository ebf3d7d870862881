<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmReturnPost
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
        Me.txtNO = New System.Windows.Forms.TextBox()
        Me.txtInfo = New System.Windows.Forms.TextBox()
        Me.LabelCheckBy = New System.Windows.Forms.Label()
        Me.txtCheckBy = New System.Windows.Forms.TextBox()
        Me.LabelApproveBy = New System.Windows.Forms.Label()
        Me.txtApproveBy = New System.Windows.Forms.TextBox()
        Me.LabelRemark = New System.Windows.Forms.Label()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.data = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.LabelTotal = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        CType(Me.data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Invoice No"
        '
        'txtNO
        '
        Me.txtNO.Location = New System.Drawing.Point(90, 12)
        Me.txtNO.Name = "txtNO"
        Me.txtNO.Size = New System.Drawing.Size(140, 20)
        Me.txtNO.TabIndex = 1
        '
        'txtInfo
        '
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.Location = New System.Drawing.Point(240, 12)
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.Size = New System.Drawing.Size(468, 20)
        Me.txtInfo.TabIndex = 2
        '
        'LabelCheckBy
        '
        Me.LabelCheckBy.AutoSize = True
        Me.LabelCheckBy.Location = New System.Drawing.Point(12, 43)
        Me.LabelCheckBy.Name = "LabelCheckBy"
        Me.LabelCheckBy.TabIndex = 3
        Me.LabelCheckBy.Text = "Checked by"
        '
        'txtCheckBy
        '
        Me.txtCheckBy.Location = New System.Drawing.Point(82, 40)
        Me.txtCheckBy.Name = "txtCheckBy"
        Me.txtCheckBy.Size = New System.Drawing.Size(130, 20)
        Me.txtCheckBy.TabIndex = 4
        '
        'LabelApproveBy
        '
        Me.LabelApproveBy.AutoSize = True
        Me.LabelApproveBy.Location = New System.Drawing.Point(222, 43)
        Me.LabelApproveBy.Name = "LabelApproveBy"
        Me.LabelApproveBy.TabIndex = 5
        Me.LabelApproveBy.Text = "Approved by"
        '
        'txtApproveBy
        '
        Me.txtApproveBy.Location = New System.Drawing.Point(292, 40)
        Me.txtApproveBy.Name = "txtApproveBy"
        Me.txtApproveBy.Size = New System.Drawing.Size(130, 20)
        Me.txtApproveBy.TabIndex = 6
        '
        'LabelRemark
        '
        Me.LabelRemark.AutoSize = True
        Me.LabelRemark.Location = New System.Drawing.Point(432, 43)
        Me.LabelRemark.Name = "LabelRemark"
        Me.LabelRemark.TabIndex = 7
        Me.LabelRemark.Text = "Remark"
        '
        'txtRemark
        '
        Me.txtRemark.Location = New System.Drawing.Point(502, 40)
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(220, 20)
        Me.txtRemark.TabIndex = 8
        '
        'data
        '
        Me.data.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.data.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.data.ReadOnly = True
        Me.data.AllowUserToAddRows = False
        Me.data.AllowUserToDeleteRows = False
        Me.data.Location = New System.Drawing.Point(12, 66)
        Me.data.Name = "data"
        Me.data.Size = New System.Drawing.Size(696, 279)
        Me.data.TabIndex = 9
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(12, 385)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(94, 26)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "&Post"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(112, 385)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(94, 26)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "&Print"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(212, 385)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(94, 26)
        Me.Button3.TabIndex = 12
        Me.Button3.Text = "E&xit"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'LabelTotal
        '
        Me.LabelTotal.AutoSize = True
        Me.LabelTotal.Location = New System.Drawing.Point(520, 391)
        Me.LabelTotal.Name = "LabelTotal"
        Me.LabelTotal.TabIndex = 13
        Me.LabelTotal.Text = "Total"
        '
        'txtTotal
        '
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Location = New System.Drawing.Point(576, 388)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(120, 20)
        Me.txtTotal.TabIndex = 14
        '
        'frmReturnPost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 420)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.LabelTotal)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.data)
        Me.Controls.Add(Me.txtRemark)
        Me.Controls.Add(Me.LabelRemark)
        Me.Controls.Add(Me.txtApproveBy)
        Me.Controls.Add(Me.LabelApproveBy)
        Me.Controls.Add(Me.txtCheckBy)
        Me.Controls.Add(Me.LabelCheckBy)
        Me.Controls.Add(Me.txtInfo)
        Me.Controls.Add(Me.txtNO)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmReturnPost"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Post Return"
        CType(Me.data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtNO As TextBox
    Friend WithEvents txtInfo As TextBox
    Friend WithEvents LabelCheckBy As Label
    Friend WithEvents txtCheckBy As TextBox
    Friend WithEvents LabelApproveBy As Label
    Friend WithEvents txtApproveBy As TextBox
    Friend WithEvents LabelRemark As Label
    Friend WithEvents txtRemark As TextBox
    Friend WithEvents data As DataGridView
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents LabelTotal As Label
    Friend WithEvents txtTotal As TextBox
End Class
