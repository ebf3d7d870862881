<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPurchaseSummary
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Date2 = New System.Windows.Forms.DateTimePicker()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "From"
        '
        'Date1
        '
        Me.Date1.Location = New System.Drawing.Point(50, 10)
        Me.Date1.Name = "Date1"
        Me.Date1.Size = New System.Drawing.Size(110, 20)
        Me.Date1.TabIndex = 1
        Me.Date1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(170, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "To"
        '
        'Date2
        '
        Me.Date2.Location = New System.Drawing.Point(195, 10)
        Me.Date2.Name = "Date2"
        Me.Date2.Size = New System.Drawing.Size(110, 20)
        Me.Date2.TabIndex = 3
        Me.Date2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(320, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "&Generate"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CR
        '
        Me.CR.Location = New System.Drawing.Point(10, 45)
        Me.CR.Name = "CR"
        Me.CR.Size = New System.Drawing.Size(760, 380)
        Me.CR.TabIndex = 5
        Me.CR.ActiveViewIndex = -1
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(580, 435)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(90, 30)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(680, 435)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 30)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "E&xit"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmPurchaseSummary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 475)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Date1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Date2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.CR)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Button1)
        Me.Name = "frmPurchaseSummary"
        Me.Text = "Purchase Summary"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Date1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Date2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
