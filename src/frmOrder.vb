' Declares the fields behind a Windows Forms order entry screen as one part of the frmOrder
' partial class. The controls cover invoice and customer header boxes, salesman and user boxes,
' sale, discount and net totals, tabs of paired pick, check and audit code and name boxes, and a
' barcode input box with a scan button. Beside the controls, the form keeps ADO.NET objects,
' discount amounts, running totals and settings as form-level fields, so every routine in the
' class reads and writes the same values. The form implements BarcodeHandlerCallback and keeps a
' BarcodeHandler field, so it can be handed to any code that expects that interface.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrder
    Inherits System.Windows.Forms.Form
    Implements BarcodeHandlerCallback

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so routines can attach to its events with Handles
    ''' clauses, and assigning a new control to the field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The grid is the only DataGridView declared on the form.
    ''' </summary>
    Friend WithEvents OrderDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' These header boxes pair with the Label fields declared around them, and a Label does not
    ''' raise input events.
    ''' </summary>
    Friend WithEvents txtCustomer As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCustCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInvDate As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCP As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSMName As System.Windows.Forms.TextBox
    Friend WithEvents txtSMCode As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtdate2 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtusername As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtuserid As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtno2 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' The sale, discount and net boxes hold text, so any total shown in them has to be converted
    ''' from its Double field to a String when it is written.
    ''' </summary>
    Friend WithEvents txtSale As System.Windows.Forms.TextBox
    Friend WithEvents txtDisc As System.Windows.Forms.TextBox
    Friend WithEvents txtNet As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtDisc3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDisc2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDisc1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtPS is a NumericUpDown rather than a TextBox, so it holds a Decimal value kept inside its
    ''' Minimum and Maximum bounds and never free text.
    ''' </summary>
    Friend WithEvents txtPS As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCount As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cboLocation As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboTerm As System.Windows.Forms.ComboBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    ''' <summary>
    ''' The check boxes come in pairs of a code box and a name box that share a number suffix, from
    ''' 1 to 10 across this tab and TabPage5.
    ''' </summary>
    Friend WithEvents txtCheckName3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckName2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckName1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck1 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The pick boxes follow the same numbered code and name pairing, from 1 to 10.
    ''' </summary>
    Friend WithEvents txtPickName10 As System.Windows.Forms.TextBox
    Friend WithEvents txtPick6 As System.Windows.Forms.TextBox
    Friend WithEvents txtPick10 As System.Windows.Forms.TextBox
    Friend WithEvents txtPickName6 As System.Windows.Forms.TextBox
    Friend WithEvents txtPickName9 As System.Windows.Forms.TextBox
    Friend WithEvents txtPick7 As System.Windows.Forms.TextBox
    Friend WithEvents txtPick9 As System.Windows.Forms.TextBox
    Friend WithEvents txtPickName7 As System.Windows.Forms.TextBox
    Friend WithEvents txtPickName8 As System.Windows.Forms.TextBox
    Friend WithEvents txtPick8 As System.Windows.Forms.TextBox
    Friend WithEvents txtPickName5 As System.Windows.Forms.TextBox
    Friend WithEvents txtPick1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPick5 As System.Windows.Forms.TextBox
    Friend WithEvents txtPickName1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPickName4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPick2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPick4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPickName2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPickName3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPick3 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents txtCheckName10 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck8 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck10 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckName8 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck9 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckName9 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckName7 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck7 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckName6 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck6 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckName4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckName5 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The audit fields use the short type names TextBox and Button, which resolve the same way as
    ''' the fully qualified System.Windows.Forms names above them.
    ''' </summary>
    Friend WithEvents txtAudit1 As TextBox
    Friend WithEvents txtAuditName1 As TextBox
    ''' <summary>
    ''' btnScan and txtBarcodeInput are the barcode entry controls that sit beside the
    ''' barcodeHandler field.
    ''' </summary>
    Friend WithEvents btnScan As Button
    Friend WithEvents txtBarcodeInput As TextBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip

    ''' <summary>
    ''' Dim at class level makes these fields Private. Each field holds a single instance at a time
    ''' that all of the form's routines share, so assigning one in one routine replaces the one
    ''' another routine left there.
    ''' </summary>
    Dim SQLCommand As SqlCommand
    Dim DR As SqlDataReader
    Dim DataSet As DataSet
    Dim DA As SqlDataAdapter
    Dim SItemp As String

    ''' <summary>
    ''' Double amounts are binary floating point, so a value such as 0.1 is not stored exactly, and
    ''' sums need rounding before they are shown or compared.
    ''' </summary>
    Dim AmtDisc1 As Double
    Dim AmtDisc2 As Double
    Dim AmtDisc3 As Double

    ''' <summary>
    ''' This single Dim declares three separate Double fields, and each one starts at 0.
    ''' </summary>
    Dim TotalPrice, TotalDisc, TotalNet As Double

    Dim ValDC As String

    ''' <summary>
    ''' An Integer field starts at 0 until the form's code assigns it.
    ''' </summary>
    Dim maxInvoiceLine As Integer

    ''' <summary>
    ''' A Boolean field starts as False until the form's code sets it.
    ''' </summary>
    Dim allowNegativeInvt As Boolean

    ''' <summary>
    ''' Because frmOrder implements BarcodeHandlerCallback, the form itself can be passed anywhere
    ''' that interface is expected.
    ''' </summary>
    Private barcodeHandler As BarcodeHandler
End Class
