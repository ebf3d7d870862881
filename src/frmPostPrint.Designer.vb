<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPostPrint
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
        Me.RPost = New System.Windows.Forms.RadioButton()
        Me.RPostPrint = New System.Windows.Forms.RadioButton()
        Me.txtMode = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'RPost
        '
        Me.RPost.AutoSize = True
        Me.RPost.Checked = True
        Me.RPost.Location = New System.Drawing.Point(20, 20)
        Me.RPost.Name = "RPost"
        Me.RPost.TabIndex = 0
        Me.RPost.Text = "Post"
        '
        'RPostPrint
        '
        Me.RPostPrint.AutoSize = True
        Me.RPostPrint.Location = New System.Drawing.Point(20, 45)
        Me.RPostPrint.Name = "RPostPrint"
        Me.RPostPrint.TabIndex = 1
        Me.RPostPrint.Text = "Post and Print"
        '
        'txtMode
        '
        Me.txtMode.Visible = False
        Me.txtMode.Location = New System.Drawing.Point(20, 75)
        Me.txtMode.Name = "txtMode"
        Me.txtMode.Size = New System.Drawing.Size(100, 20)
        Me.txtMode.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(60, 105)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 26)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "&OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(146, 105)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 26)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "&Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmPostPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(240, 140)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtMode)
        Me.Controls.Add(Me.RPostPrint)
        Me.Controls.Add(Me.RPost)
        Me.Name = "frmPostPrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Post"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RPost As RadioButton
    Friend WithEvents RPostPrint As RadioButton
    Friend WithEvents txtMode As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
End Class
