<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCSPost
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'RPost
        '
        Me.RPost.AutoSize = True
        Me.RPost.Checked = True
        Me.RPost.Location = New System.Drawing.Point(29, 13)
        Me.RPost.Name = "RPost"
        Me.RPost.Size = New System.Drawing.Size(46, 17)
        Me.RPost.TabIndex = 0
        Me.RPost.TabStop = True
        Me.RPost.Text = "Post"
        Me.RPost.UseVisualStyleBackColor = True
        '
        'RPostPrint
        '
        Me.RPostPrint.AutoSize = True
        Me.RPostPrint.Location = New System.Drawing.Point(29, 40)
        Me.RPostPrint.Name = "RPostPrint"
        Me.RPostPrint.Size = New System.Drawing.Size(91, 17)
        Me.RPostPrint.TabIndex = 1
        Me.RPostPrint.TabStop = True
        Me.RPostPrint.Text = "Post and Print"
        Me.RPostPrint.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(71, 71)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 24)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(5, 71)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(60, 24)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmCSPost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(136, 101)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.RPostPrint)
        Me.Controls.Add(Me.RPost)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCSPost"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmCSPost"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RPost As RadioButton
    Friend WithEvents RPostPrint As RadioButton
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
End Class
