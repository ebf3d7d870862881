<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMP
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescript = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtcdate = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCuserID = New System.Windows.Forms.TextBox()
        Me.txtCuserName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLdatemodi = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Code"
        '
        'txtNO
        '
        Me.txtNO.Location = New System.Drawing.Point(100, 12)
        Me.txtNO.Name = "txtNO"
        Me.txtNO.Size = New System.Drawing.Size(220, 20)
        Me.txtNO.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Description"
        '
        'txtDescript
        '
        Me.txtDescript.Location = New System.Drawing.Point(100, 38)
        Me.txtDescript.Name = "txtDescript"
        Me.txtDescript.Size = New System.Drawing.Size(220, 20)
        Me.txtDescript.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Created"
        '
        'txtcdate
        '
        Me.txtcdate.ReadOnly = True
        Me.txtcdate.Location = New System.Drawing.Point(100, 64)
        Me.txtcdate.Name = "txtcdate"
        Me.txtcdate.Size = New System.Drawing.Size(220, 20)
        Me.txtcdate.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Created by"
        '
        'txtCuserID
        '
        Me.txtCuserID.ReadOnly = True
        Me.txtCuserID.Location = New System.Drawing.Point(100, 90)
        Me.txtCuserID.Name = "txtCuserID"
        Me.txtCuserID.Size = New System.Drawing.Size(220, 20)
        Me.txtCuserID.TabIndex = 7
        '
        'txtCuserName
        '
        Me.txtCuserName.ReadOnly = True
        Me.txtCuserName.Location = New System.Drawing.Point(100, 116)
        Me.txtCuserName.Name = "txtCuserName"
        Me.txtCuserName.Size = New System.Drawing.Size(220, 20)
        Me.txtCuserName.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Modified"
        '
        'txtLdatemodi
        '
        Me.txtLdatemodi.ReadOnly = True
        Me.txtLdatemodi.Location = New System.Drawing.Point(100, 142)
        Me.txtLdatemodi.Name = "txtLdatemodi"
        Me.txtLdatemodi.Size = New System.Drawing.Size(220, 20)
        Me.txtLdatemodi.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Modified by"
        '
        'txtUserID
        '
        Me.txtUserID.ReadOnly = True
        Me.txtUserID.Location = New System.Drawing.Point(100, 168)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(220, 20)
        Me.txtUserID.TabIndex = 12
        '
        'txtUsername
        '
        Me.txtUsername.ReadOnly = True
        Me.txtUsername.Location = New System.Drawing.Point(100, 194)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(220, 20)
        Me.txtUsername.TabIndex = 13
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(100, 222)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 26)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "&Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(206, 222)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 26)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "E&xit"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmMP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 260)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.txtUserID)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtLdatemodi)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCuserName)
        Me.Controls.Add(Me.txtCuserID)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtcdate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDescript)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNO)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmMP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mode of Payment"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtNO As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtDescript As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtcdate As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtCuserID As TextBox
    Friend WithEvents txtCuserName As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtLdatemodi As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtUserID As TextBox
    Friend WithEvents txtUsername As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
End Class
