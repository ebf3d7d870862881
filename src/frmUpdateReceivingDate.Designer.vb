<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateReceivingDate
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
        Me.txtInvoice = New System.Windows.Forms.TextBox()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.Data = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtDate = New System.Windows.Forms.DateTimePicker()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.Data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(10, 14)
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.Text = "Supplier Invoice"
        Me.txtInvoice.Location = New System.Drawing.Point(115, 10)
        Me.txtInvoice.Name = "txtInvoice"
        Me.txtInvoice.Size = New System.Drawing.Size(180, 20)
        Me.btnFind.Location = New System.Drawing.Point(305, 8)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(90, 24)
        Me.btnFind.Text = "&Find"
        Me.Data.Location = New System.Drawing.Point(10, 40)
        Me.Data.Name = "Data"
        Me.Data.Size = New System.Drawing.Size(480, 200)
        Me.Data.AllowUserToAddRows = False
        Me.Data.ReadOnly = True
        Me.Label2.Location = New System.Drawing.Point(10, 254)
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.Text = "Delivery Date"
        Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtDate.Location = New System.Drawing.Point(115, 250)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.Size = New System.Drawing.Size(120, 20)
        Me.btnUpdate.Location = New System.Drawing.Point(300, 280)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(90, 27)
        Me.btnUpdate.Text = "&Update"
        Me.btnClose.Location = New System.Drawing.Point(400, 280)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 27)
        Me.btnClose.Text = "&Close"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 317)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtInvoice)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.Data)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtDate)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmUpdateReceivingDate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Update Delivery Date"
        CType(Me.Data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInvoice As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents Data As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
