<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSystemSetup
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.General = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.checkClientAutoUpdate = New System.Windows.Forms.CheckBox()
        Me.txtUpdateLocation = New System.Windows.Forms.TextBox()
        Me.Updater = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.checkServerAutoUpdate = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.checkListTerms = New System.Windows.Forms.CheckedListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txtInvCount = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.checkNegInvt = New System.Windows.Forms.CheckBox()
        Me.TabLoadingSummary = New System.Windows.Forms.TabPage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.BTN_APPLY_LS = New System.Windows.Forms.Button()
        Me.CHECKBOX_DELIVERY_DATE = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.General.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabLoadingSummary.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 448)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(529, 43)
        Me.Panel1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button1.Location = New System.Drawing.Point(407, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(117, 33)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "E&xit"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.General)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(529, 445)
        Me.Panel2.TabIndex = 1
        '
        'General
        '
        Me.General.Controls.Add(Me.TabPage1)
        Me.General.Controls.Add(Me.TabPage2)
        Me.General.Controls.Add(Me.TabPage3)
        Me.General.Controls.Add(Me.TabLoadingSummary)
        Me.General.Dock = System.Windows.Forms.DockStyle.Fill
        Me.General.Location = New System.Drawing.Point(0, 0)
        Me.General.Name = "General"
        Me.General.SelectedIndex = 0
        Me.General.Size = New System.Drawing.Size(529, 445)
        Me.General.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(521, 419)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Auto  Update"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(6, 232)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(497, 45)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Note: Client setup for automatic update will only be read if server auto update i" &
    "s turn OFF"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(3, 351)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(15)
        Me.Panel3.Size = New System.Drawing.Size(515, 65)
        Me.Panel3.TabIndex = 2
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button2.Location = New System.Drawing.Point(381, 15)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(119, 35)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "&Apply Changes"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.checkClientAutoUpdate)
        Me.GroupBox2.Controls.Add(Me.txtUpdateLocation)
        Me.GroupBox2.Controls.Add(Me.Updater)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(3, 81)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(515, 139)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Client"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label3.Location = New System.Drawing.Point(21, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(461, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "*This will make this client application to check for update automatically"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Location = New System.Drawing.Point(21, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(275, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "*This update location is for this client only"
        '
        'checkClientAutoUpdate
        '
        Me.checkClientAutoUpdate.AutoSize = True
        Me.checkClientAutoUpdate.Location = New System.Drawing.Point(31, 86)
        Me.checkClientAutoUpdate.Name = "checkClientAutoUpdate"
        Me.checkClientAutoUpdate.Size = New System.Drawing.Size(215, 17)
        Me.checkClientAutoUpdate.TabIndex = 2
        Me.checkClientAutoUpdate.Text = "Turn ON Automatic update for this client"
        Me.checkClientAutoUpdate.UseVisualStyleBackColor = True
        '
        'txtUpdateLocation
        '
        Me.txtUpdateLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUpdateLocation.Location = New System.Drawing.Point(120, 27)
        Me.txtUpdateLocation.Name = "txtUpdateLocation"
        Me.txtUpdateLocation.Size = New System.Drawing.Size(280, 20)
        Me.txtUpdateLocation.TabIndex = 1
        '
        'Updater
        '
        Me.Updater.AutoSize = True
        Me.Updater.Location = New System.Drawing.Point(28, 34)
        Me.Updater.Name = "Updater"
        Me.Updater.Size = New System.Drawing.Size(86, 13)
        Me.Updater.TabIndex = 0
        Me.Updater.Text = "Update Location"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.checkServerAutoUpdate)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(515, 78)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Server"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label1.Location = New System.Drawing.Point(21, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(478, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "*This will make all the client application to check for update automatically"
        '
        'checkServerAutoUpdate
        '
        Me.checkServerAutoUpdate.AutoSize = True
        Me.checkServerAutoUpdate.Location = New System.Drawing.Point(31, 32)
        Me.checkServerAutoUpdate.Name = "checkServerAutoUpdate"
        Me.checkServerAutoUpdate.Size = New System.Drawing.Size(208, 17)
        Me.checkServerAutoUpdate.TabIndex = 0
        Me.checkServerAutoUpdate.Text = "Turn ON automatic update for all client"
        Me.checkServerAutoUpdate.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.checkListTerms)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Controls.Add(Me.txtInvCount)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(521, 419)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Customer Blocking"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'checkListTerms
        '
        Me.checkListTerms.FormattingEnabled = True
        Me.checkListTerms.Location = New System.Drawing.Point(19, 74)
        Me.checkListTerms.Name = "checkListTerms"
        Me.checkListTerms.Size = New System.Drawing.Size(176, 154)
        Me.checkListTerms.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(265, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Exclude Terms for Blocking customer by Invoice Count"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Button3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(3, 351)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(15)
        Me.Panel4.Size = New System.Drawing.Size(515, 65)
        Me.Panel4.TabIndex = 4
        '
        'Button3
        '
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button3.Location = New System.Drawing.Point(381, 15)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(119, 35)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "&Apply Changes"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'txtInvCount
        '
        Me.txtInvCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInvCount.Location = New System.Drawing.Point(229, 25)
        Me.txtInvCount.Name = "txtInvCount"
        Me.txtInvCount.Size = New System.Drawing.Size(86, 20)
        Me.txtInvCount.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(207, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Allowed number of invoice before blocking"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel5)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.checkNegInvt)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(521, 419)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Inventory"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Button4)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(3, 351)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(15)
        Me.Panel5.Size = New System.Drawing.Size(515, 65)
        Me.Panel5.TabIndex = 5
        '
        'Button4
        '
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button4.Location = New System.Drawing.Point(381, 15)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(119, 35)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "&Apply Changes"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label8.Location = New System.Drawing.Point(14, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(486, 45)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "*If check the system will NOT check the available inentory upon creating order an" &
    "d stock transfer, allowing the inventory to go below zero"
        '
        'checkNegInvt
        '
        Me.checkNegInvt.AutoSize = True
        Me.checkNegInvt.Location = New System.Drawing.Point(17, 15)
        Me.checkNegInvt.Name = "checkNegInvt"
        Me.checkNegInvt.Size = New System.Drawing.Size(141, 17)
        Me.checkNegInvt.TabIndex = 2
        Me.checkNegInvt.Text = "Allow negative inventory"
        Me.checkNegInvt.UseVisualStyleBackColor = True
        '
        'TabLoadingSummary
        '
        Me.TabLoadingSummary.Controls.Add(Me.Panel6)
        Me.TabLoadingSummary.Controls.Add(Me.CHECKBOX_DELIVERY_DATE)
        Me.TabLoadingSummary.Location = New System.Drawing.Point(4, 22)
        Me.TabLoadingSummary.Name = "TabLoadingSummary"
        Me.TabLoadingSummary.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLoadingSummary.Size = New System.Drawing.Size(521, 419)
        Me.TabLoadingSummary.TabIndex = 3
        Me.TabLoadingSummary.Text = "Loading Summary"
        Me.TabLoadingSummary.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.BTN_APPLY_LS)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(3, 351)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(15)
        Me.Panel6.Size = New System.Drawing.Size(515, 65)
        Me.Panel6.TabIndex = 8
        '
        'BTN_APPLY_LS
        '
        Me.BTN_APPLY_LS.Dock = System.Windows.Forms.DockStyle.Right
        Me.BTN_APPLY_LS.Location = New System.Drawing.Point(381, 15)
        Me.BTN_APPLY_LS.Name = "BTN_APPLY_LS"
        Me.BTN_APPLY_LS.Size = New System.Drawing.Size(119, 35)
        Me.BTN_APPLY_LS.TabIndex = 1
        Me.BTN_APPLY_LS.Text = "&Apply Changes"
        Me.BTN_APPLY_LS.UseVisualStyleBackColor = True
        '
        'CHECKBOX_DELIVERY_DATE
        '
        Me.CHECKBOX_DELIVERY_DATE.AutoSize = True
        Me.CHECKBOX_DELIVERY_DATE.Location = New System.Drawing.Point(17, 9)
        Me.CHECKBOX_DELIVERY_DATE.Name = "CHECKBOX_DELIVERY_DATE"
        Me.CHECKBOX_DELIVERY_DATE.Size = New System.Drawing.Size(224, 17)
        Me.CHECKBOX_DELIVERY_DATE.TabIndex = 6
        Me.CHECKBOX_DELIVERY_DATE.Text = "Delivery date set to next day after 3:00PM"
        Me.CHECKBOX_DELIVERY_DATE.UseVisualStyleBackColor = True
        '
        'frmSystemSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(535, 494)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmSystemSetup"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System Settings"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.General.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.TabLoadingSummary.ResumeLayout(False)
        Me.TabLoadingSummary.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents General As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents checkServerAutoUpdate As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents checkClientAutoUpdate As CheckBox
    Friend WithEvents txtUpdateLocation As TextBox
    Friend WithEvents Updater As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Label5 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Button3 As Button
    Friend WithEvents txtInvCount As TextBox
    Friend WithEvents checkListTerms As CheckedListBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Label8 As Label
    Friend WithEvents checkNegInvt As CheckBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Button4 As Button
    Friend WithEvents TabLoadingSummary As TabPage
    Friend WithEvents Panel6 As Panel
    Friend WithEvents BTN_APPLY_LS As Button
    Friend WithEvents CHECKBOX_DELIVERY_DATE As CheckBox
End Class
