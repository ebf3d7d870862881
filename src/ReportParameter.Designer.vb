<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportParameter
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.Generate = New System.Windows.Forms.Button()
        Me.lblReportName = New System.Windows.Forms.Label()
        Me.panelTop = New System.Windows.Forms.Panel()
        Me.panel = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.panelTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Cancel)
        Me.Panel1.Controls.Add(Me.Generate)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 385)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(466, 33)
        Me.Panel1.TabIndex = 0
        '
        'Cancel
        '
        Me.Cancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.Cancel.Location = New System.Drawing.Point(238, 0)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(114, 33)
        Me.Cancel.TabIndex = 1
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'Generate
        '
        Me.Generate.Dock = System.Windows.Forms.DockStyle.Right
        Me.Generate.Location = New System.Drawing.Point(352, 0)
        Me.Generate.Name = "Generate"
        Me.Generate.Size = New System.Drawing.Size(114, 33)
        Me.Generate.TabIndex = 0
        Me.Generate.Text = "Generate"
        Me.Generate.UseVisualStyleBackColor = True
        '
        'lblReportName
        '
        Me.lblReportName.AutoSize = True
        Me.lblReportName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportName.Location = New System.Drawing.Point(12, 9)
        Me.lblReportName.Name = "lblReportName"
        Me.lblReportName.Size = New System.Drawing.Size(57, 18)
        Me.lblReportName.TabIndex = 1
        Me.lblReportName.Text = "Label1"
        '
        'panelTop
        '
        Me.panelTop.Controls.Add(Me.lblReportName)
        Me.panelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelTop.Location = New System.Drawing.Point(0, 0)
        Me.panelTop.Name = "panelTop"
        Me.panelTop.Size = New System.Drawing.Size(466, 33)
        Me.panelTop.TabIndex = 3
        '
        'panel
        '
        Me.panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel.Location = New System.Drawing.Point(0, 33)
        Me.panel.Name = "panel"
        Me.panel.Size = New System.Drawing.Size(466, 352)
        Me.panel.TabIndex = 4
        '
        'ReportParameter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(466, 418)
        Me.Controls.Add(Me.panel)
        Me.Controls.Add(Me.panelTop)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ReportParameter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Parameters"
        Me.Panel1.ResumeLayout(False)
        Me.panelTop.ResumeLayout(False)
        Me.panelTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Cancel As Button
    Friend WithEvents Generate As Button
    Friend WithEvents lblReportName As Label
    Friend WithEvents panelTop As Panel
    Friend WithEvents panel As Panel
End Class
