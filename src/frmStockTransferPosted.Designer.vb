<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmStockTransferPosted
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
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.data = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Transfer No"
        Me.Label1.TabIndex = 0
        '
        'txtNo
        '
        Me.txtNo.Location = New System.Drawing.Point(82, 12)
        Me.txtNo.Name = "txtNo"
        Me.txtNo.Size = New System.Drawing.Size(140, 20)
        Me.txtNo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(237, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Date"
        Me.Label2.TabIndex = 2
        '
        'txtDate
        '
        Me.txtDate.ReadOnly = True
        Me.txtDate.Location = New System.Drawing.Point(307, 12)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(110, 20)
        Me.txtDate.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(432, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Stock Type"
        Me.Label3.TabIndex = 4
        '
        'txtType
        '
        Me.txtType.ReadOnly = True
        Me.txtType.Location = New System.Drawing.Point(502, 12)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(100, 20)
        Me.txtType.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "From"
        Me.Label4.TabIndex = 6
        '
        'txtFrom
        '
        Me.txtFrom.ReadOnly = True
        Me.txtFrom.Location = New System.Drawing.Point(82, 40)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(140, 20)
        Me.txtFrom.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(237, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "To"
        Me.Label5.TabIndex = 8
        '
        'txtTo
        '
        Me.txtTo.ReadOnly = True
        Me.txtTo.Location = New System.Drawing.Point(307, 40)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(110, 20)
        Me.txtTo.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(432, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Remarks"
        Me.Label6.TabIndex = 10
        '
        'txtRemarks
        '
        Me.txtRemarks.ReadOnly = True
        Me.txtRemarks.Location = New System.Drawing.Point(502, 40)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(180, 20)
        Me.txtRemarks.TabIndex = 11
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
        Me.data.Location = New System.Drawing.Point(12, 73)
        Me.data.Name = "data"
        Me.data.Size = New System.Drawing.Size(676, 302)
        Me.data.TabIndex = 12
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(12, 385)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(94, 26)
        Me.Button1.Text = "E&xit"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.TabIndex = 13
        '
        'frmStockTransferPosted
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 420)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.data)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtTo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtFrom)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNo)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmStockTransferPosted"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Posted Stock Transfer"
        CType(Me.data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtNo As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtDate As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtType As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtFrom As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtTo As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtRemarks As TextBox
    Friend WithEvents data As DataGridView
    Friend WithEvents Button1 As Button
End Class
