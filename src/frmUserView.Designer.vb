<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserView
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Data = New System.Windows.Forms.DataGridView()
        Me.DataCompany = New System.Windows.Forms.DataGridView()
        Me.DataMenu = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.Data, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Data
        '
        Me.Data.AllowUserToAddRows = False
        Me.Data.AllowUserToDeleteRows = False
        Me.Data.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.Data.Dock = System.Windows.Forms.DockStyle.Top
        Me.Data.Name = "Data"
        Me.Data.ReadOnly = True
        Me.Data.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Data.Size = New System.Drawing.Size(600, 240)
        Me.Data.TabIndex = 0
        '
        'DataCompany
        '
        Me.DataCompany.AllowUserToAddRows = False
        Me.DataCompany.AllowUserToDeleteRows = False
        Me.DataCompany.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataCompany.Dock = System.Windows.Forms.DockStyle.Left
        Me.DataCompany.Name = "DataCompany"
        Me.DataCompany.ReadOnly = True
        Me.DataCompany.Size = New System.Drawing.Size(300, 160)
        Me.DataCompany.TabIndex = 1
        '
        'DataMenu
        '
        Me.DataMenu.AllowUserToAddRows = False
        Me.DataMenu.AllowUserToDeleteRows = False
        Me.DataMenu.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataMenu.Name = "DataMenu"
        Me.DataMenu.ReadOnly = True
        Me.DataMenu.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(600, 40)
        Me.Panel1.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(510, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 27)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmUserView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 440)
        Me.Controls.Add(Me.DataMenu)
        Me.Controls.Add(Me.DataCompany)
        Me.Controls.Add(Me.Data)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmUserView"
        Me.Text = "Users"
        CType(Me.Data, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Data As DataGridView
    Friend WithEvents DataCompany As DataGridView
    Friend WithEvents DataMenu As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Button1 As Button
End Class
