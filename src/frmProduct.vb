' Declares the fields of a designer-generated Windows Forms form class, whose other partial parts
' build and handle its controls. The Friend WithEvents fields hold references to the labels, text
' boxes, buttons, group boxes, panels, tab pages, radio buttons and combo boxes, so Handles
' clauses elsewhere in the class can bind to their events. Four plain fields at the end hold
' database and working state that every method of the form shares. The SqlClient and OleDb imports
' bring both ADO.NET providers' types into scope for this file.
Imports System.Data.SqlClient
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProduct
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for components owned by the form; like every field here it stays Nothing until
    ''' code assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means assigning a new control to one of these fields moves any Handles-bound
    ''' event handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents txtSM1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Despite its prefix this is a CheckBox, so its state is read through Checked, not through a
    ''' selected item.
    ''' </summary>
    Friend WithEvents cboActivate As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtUpdateuserID As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtUpdateDate As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtUpdateUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCreateUserID As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtCreateDate As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtCreateUserName As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbCompany As System.Windows.Forms.RadioButton
    Friend WithEvents rbSupplier As System.Windows.Forms.RadioButton
    Friend WithEvents rbLatest As System.Windows.Forms.RadioButton
    Friend WithEvents rbAllInActive As System.Windows.Forms.RadioButton
    Friend WithEvents rbAllActive As System.Windows.Forms.RadioButton
    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents rbSyvanex As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Both combo boxes are ComboBox controls, so their chosen entry comes from SelectedItem,
    ''' SelectedValue or Text, whichever the handling code uses.
    ''' </summary>
    Friend WithEvents cboCompany As System.Windows.Forms.ComboBox
    Friend WithEvents cboSupplier As System.Windows.Forms.ComboBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents txtDestination As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents txtBrowse As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents rbExcel As System.Windows.Forms.RadioButton
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtSupplierPname As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtSupplierPcode As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtBuffer As System.Windows.Forms.TextBox
    Friend WithEvents txtBad As System.Windows.Forms.TextBox
    Friend WithEvents txtGood As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtBarcodePcs As System.Windows.Forms.TextBox

    ''' <summary>
    ''' A single command object is shared by the form's methods, so each use has to set its text,
    ''' parameters and connection before it runs.
    ''' </summary>
    Dim SQLCommand As SqlCommand
    ''' <summary>
    ''' An open SqlDataReader keeps its connection busy, so unless multiple active result sets are
    ''' enabled it must be closed before that connection runs another command.
    ''' </summary>
    Dim DR As SqlDataReader
    ''' <summary>
    ''' Dim at class level makes this field Private; as a String it starts as Nothing, not as an
    ''' empty string.
    ''' </summary>
    Dim Lock As String
    ''' <summary>
    ''' Visual Basic names ignore case, so within this class the name used in an expression means
    ''' this field rather than the type, and the field stays Nothing until an instance is assigned.
    ''' </summary>
    Dim transferProduct As TransferProduct

End Class
