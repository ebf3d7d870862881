<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmReturn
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
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtINVdate = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.date1 = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCustCode = New System.Windows.Forms.TextBox()
        Me.txtCustName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCP = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtRby = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSMCode = New System.Windows.Forms.TextBox()
        Me.txtSMName = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtHelper = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDriverCode = New System.Windows.Forms.TextBox()
        Me.txtDriverName = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDocNo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtRSNo = New System.Windows.Forms.TextBox()
        Me.rsDate = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtRMSNo = New System.Windows.Forms.TextBox()
        Me.rmsDate = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCuserId = New System.Windows.Forms.TextBox()
        Me.txtCuserName = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtcdate = New System.Windows.Forms.TextBox()
        Me.txtno2 = New System.Windows.Forms.TextBox()
        Me.btnScan = New System.Windows.Forms.Button()
        Me.txtBarcodeInput = New System.Windows.Forms.TextBox()
        Me.ReturnDataGridView = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.LabelTotal = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        CType(Me.ReturnDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.Location = New System.Drawing.Point(92, 12)
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.Size = New System.Drawing.Size(140, 20)
        Me.txtInvoiceNo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(244, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Invoice Date"
        '
        'txtINVdate
        '
        Me.txtINVdate.ReadOnly = True
        Me.txtINVdate.Location = New System.Drawing.Point(324, 12)
        Me.txtINVdate.Name = "txtINVdate"
        Me.txtINVdate.Size = New System.Drawing.Size(100, 20)
        Me.txtINVdate.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(436, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Return Date"
        '
        'date1
        '
        Me.date1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.date1.Location = New System.Drawing.Point(516, 12)
        Me.date1.Name = "date1"
        Me.date1.Size = New System.Drawing.Size(110, 20)
        Me.date1.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(638, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Status"
        '
        'txtStatus
        '
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Location = New System.Drawing.Point(718, 12)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(80, 20)
        Me.txtStatus.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Customer"
        '
        'txtCustCode
        '
        Me.txtCustCode.Location = New System.Drawing.Point(92, 38)
        Me.txtCustCode.Name = "txtCustCode"
        Me.txtCustCode.Size = New System.Drawing.Size(140, 20)
        Me.txtCustCode.TabIndex = 9
        '
        'txtCustName
        '
        Me.txtCustName.Location = New System.Drawing.Point(244, 38)
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Size = New System.Drawing.Size(240, 20)
        Me.txtCustName.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(496, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "City/Prov."
        '
        'txtCP
        '
        Me.txtCP.ReadOnly = True
        Me.txtCP.Location = New System.Drawing.Point(576, 38)
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(240, 20)
        Me.txtCP.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Address"
        '
        'txtAddress
        '
        Me.txtAddress.ReadOnly = True
        Me.txtAddress.Location = New System.Drawing.Point(92, 64)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(392, 20)
        Me.txtAddress.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(496, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Received by"
        '
        'txtRby
        '
        Me.txtRby.Location = New System.Drawing.Point(576, 64)
        Me.txtRby.Name = "txtRby"
        Me.txtRby.Size = New System.Drawing.Size(240, 20)
        Me.txtRby.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 93)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Agent"
        '
        'txtSMCode
        '
        Me.txtSMCode.Location = New System.Drawing.Point(92, 90)
        Me.txtSMCode.Name = "txtSMCode"
        Me.txtSMCode.Size = New System.Drawing.Size(140, 20)
        Me.txtSMCode.TabIndex = 18
        '
        'txtSMName
        '
        Me.txtSMName.ReadOnly = True
        Me.txtSMName.Location = New System.Drawing.Point(244, 90)
        Me.txtSMName.Name = "txtSMName"
        Me.txtSMName.Size = New System.Drawing.Size(240, 20)
        Me.txtSMName.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(496, 93)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Helper"
        '
        'txtHelper
        '
        Me.txtHelper.Location = New System.Drawing.Point(576, 90)
        Me.txtHelper.Name = "txtHelper"
        Me.txtHelper.Size = New System.Drawing.Size(240, 20)
        Me.txtHelper.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 119)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Driver"
        '
        'txtDriverCode
        '
        Me.txtDriverCode.Location = New System.Drawing.Point(92, 116)
        Me.txtDriverCode.Name = "txtDriverCode"
        Me.txtDriverCode.Size = New System.Drawing.Size(140, 20)
        Me.txtDriverCode.TabIndex = 23
        '
        'txtDriverName
        '
        Me.txtDriverName.ReadOnly = True
        Me.txtDriverName.Location = New System.Drawing.Point(244, 116)
        Me.txtDriverName.Name = "txtDriverName"
        Me.txtDriverName.Size = New System.Drawing.Size(240, 20)
        Me.txtDriverName.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(496, 119)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Doc No"
        '
        'txtDocNo
        '
        Me.txtDocNo.Location = New System.Drawing.Point(576, 116)
        Me.txtDocNo.Name = "txtDocNo"
        Me.txtDocNo.Size = New System.Drawing.Size(240, 20)
        Me.txtDocNo.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 145)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "RS No"
        '
        'txtRSNo
        '
        Me.txtRSNo.Location = New System.Drawing.Point(92, 142)
        Me.txtRSNo.Name = "txtRSNo"
        Me.txtRSNo.Size = New System.Drawing.Size(140, 20)
        Me.txtRSNo.TabIndex = 28
        '
        'rsDate
        '
        Me.rsDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.rsDate.Location = New System.Drawing.Point(244, 142)
        Me.rsDate.Name = "rsDate"
        Me.rsDate.Size = New System.Drawing.Size(110, 20)
        Me.rsDate.TabIndex = 29
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(366, 145)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "RMS No"
        '
        'txtRMSNo
        '
        Me.txtRMSNo.Location = New System.Drawing.Point(446, 142)
        Me.txtRMSNo.Name = "txtRMSNo"
        Me.txtRMSNo.Size = New System.Drawing.Size(140, 20)
        Me.txtRMSNo.TabIndex = 31
        '
        'rmsDate
        '
        Me.rmsDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.rmsDate.Location = New System.Drawing.Point(598, 142)
        Me.rmsDate.Name = "rmsDate"
        Me.rmsDate.Size = New System.Drawing.Size(110, 20)
        Me.rmsDate.TabIndex = 32
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 171)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "Created by"
        '
        'txtCuserId
        '
        Me.txtCuserId.ReadOnly = True
        Me.txtCuserId.Location = New System.Drawing.Point(92, 168)
        Me.txtCuserId.Name = "txtCuserId"
        Me.txtCuserId.Size = New System.Drawing.Size(140, 20)
        Me.txtCuserId.TabIndex = 34
        '
        'txtCuserName
        '
        Me.txtCuserName.ReadOnly = True
        Me.txtCuserName.Location = New System.Drawing.Point(244, 168)
        Me.txtCuserName.Name = "txtCuserName"
        Me.txtCuserName.Size = New System.Drawing.Size(240, 20)
        Me.txtCuserName.TabIndex = 35
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(496, 171)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "Date"
        '
        'txtcdate
        '
        Me.txtcdate.ReadOnly = True
        Me.txtcdate.Location = New System.Drawing.Point(576, 168)
        Me.txtcdate.Name = "txtcdate"
        Me.txtcdate.Size = New System.Drawing.Size(140, 20)
        Me.txtcdate.TabIndex = 37
        '
        'txtno2
        '
        Me.txtno2.Visible = False
        Me.txtno2.Location = New System.Drawing.Point(728, 168)
        Me.txtno2.Name = "txtno2"
        Me.txtno2.Size = New System.Drawing.Size(40, 20)
        Me.txtno2.TabIndex = 38
        '
        'btnScan
        '
        Me.btnScan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnScan.Location = New System.Drawing.Point(12, 190)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(140, 26)
        Me.btnScan.TabIndex = 39
        Me.btnScan.Text = "S&tart Scanning"
        Me.btnScan.UseVisualStyleBackColor = True
        '
        'txtBarcodeInput
        '
        Me.txtBarcodeInput.Location = New System.Drawing.Point(160, 193)
        Me.txtBarcodeInput.Name = "txtBarcodeInput"
        Me.txtBarcodeInput.Size = New System.Drawing.Size(140, 20)
        Me.txtBarcodeInput.TabIndex = 40
        '
        'ReturnDataGridView
        '
        Me.ReturnDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReturnDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ReturnDataGridView.Location = New System.Drawing.Point(12, 222)
        Me.ReturnDataGridView.Name = "ReturnDataGridView"
        Me.ReturnDataGridView.Size = New System.Drawing.Size(876, 280)
        Me.ReturnDataGridView.TabIndex = 41
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(12, 518)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 26)
        Me.Button1.TabIndex = 42
        Me.Button1.Text = "&Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(118, 518)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 26)
        Me.Button3.TabIndex = 43
        Me.Button3.Text = "Save and P&rint"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(224, 518)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 26)
        Me.Button2.TabIndex = 44
        Me.Button2.Text = "&Print"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button6.Location = New System.Drawing.Point(330, 518)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 26)
        Me.Button6.TabIndex = 45
        Me.Button6.Text = "P&ost"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button5.Location = New System.Drawing.Point(436, 518)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 26)
        Me.Button5.TabIndex = 46
        Me.Button5.Text = "&New"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button7.Location = New System.Drawing.Point(542, 518)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 26)
        Me.Button7.TabIndex = 47
        Me.Button7.Text = "&List"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'LabelTotal
        '
        Me.LabelTotal.AutoSize = True
        Me.LabelTotal.Location = New System.Drawing.Point(700, 524)
        Me.LabelTotal.Name = "LabelTotal"
        Me.LabelTotal.TabIndex = 48
        Me.LabelTotal.Text = "Amount"
        '
        'txtAmount
        '
        Me.txtAmount.ReadOnly = True
        Me.txtAmount.Location = New System.Drawing.Point(756, 521)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(120, 20)
        Me.txtAmount.TabIndex = 49
        '
        'frmReturn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.LabelTotal)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ReturnDataGridView)
        Me.Controls.Add(Me.txtBarcodeInput)
        Me.Controls.Add(Me.btnScan)
        Me.Controls.Add(Me.txtno2)
        Me.Controls.Add(Me.txtcdate)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtCuserName)
        Me.Controls.Add(Me.txtCuserId)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.rmsDate)
        Me.Controls.Add(Me.txtRMSNo)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.rsDate)
        Me.Controls.Add(Me.txtRSNo)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtDocNo)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtDriverName)
        Me.Controls.Add(Me.txtDriverCode)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtHelper)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtSMName)
        Me.Controls.Add(Me.txtSMCode)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtRby)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCP)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCustName)
        Me.Controls.Add(Me.txtCustCode)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.date1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtINVdate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtInvoiceNo)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmReturn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Returns"
        CType(Me.ReturnDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtINVdate As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents date1 As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents txtStatus As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtCustCode As TextBox
    Friend WithEvents txtCustName As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtCP As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtAddress As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtRby As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtSMCode As TextBox
    Friend WithEvents txtSMName As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtHelper As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtDriverCode As TextBox
    Friend WithEvents txtDriverName As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtDocNo As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtRSNo As TextBox
    Friend WithEvents rsDate As DateTimePicker
    Friend WithEvents Label14 As Label
    Friend WithEvents txtRMSNo As TextBox
    Friend WithEvents rmsDate As DateTimePicker
    Friend WithEvents Label15 As Label
    Friend WithEvents txtCuserId As TextBox
    Friend WithEvents txtCuserName As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents txtcdate As TextBox
    Friend WithEvents txtno2 As TextBox
    Friend WithEvents btnScan As Button
    Friend WithEvents txtBarcodeInput As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents LabelTotal As Label
    Friend WithEvents txtAmount As TextBox
End Class
