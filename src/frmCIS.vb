' Declares the controls and form-level state of a Windows Forms entry form that implements
' ICrudListEntryBridge. The controls include text boxes, combo boxes, date pickers, check boxes,
' picture boxes and buttons, spread across a tab control and panels. The private fields hold one
' shared SQL command and data reader, a set of byte arrays, and a set of strings. Because these
' are instance fields, every method of the partial class sees the same values, and those values
' last for the life of the form instance, carrying state from one event handler to the next.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCIS
    Inherits System.Windows.Forms.Form
    Implements ICrudListEntryBridge

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents fields can be reached from anywhere in the assembly and let methods with
    ''' Handles clauses subscribe to their events automatically. Assigning a new control to one of
    ''' these fields detaches the handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    ''' <summary>
    ''' A TabControl shows one TabPage at a time, but controls on hidden pages still exist and keep
    ''' their values, so code can read or write any page's fields whichever tab is selected.
    ''' </summary>
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents txtNo As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents txtBussAdd As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtBussName As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtOAdd As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtOName As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cboType As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtTIN As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtSEC As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtDTI As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents txtAppName As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtDesignation As TextBox
    Friend WithEvents Label13 As Label
    ''' <summary>
    ''' Nothing in these declarations links a PictureBox to any of the Byte() fields below, so the
    ''' code that loads or saves images has to keep the shown picture and the stored bytes in step.
    ''' </summary>
    Friend WithEvents pbOSign As PictureBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents pbKSign1 As PictureBox
    Friend WithEvents txtKAdd1 As TextBox
    Friend WithEvents txtDesig1 As TextBox
    Friend WithEvents txtKname1 As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Button4 As Button
    Friend WithEvents pbKSign3 As PictureBox
    Friend WithEvents txtKAdd3 As TextBox
    Friend WithEvents txtdesig3 As TextBox
    Friend WithEvents txtKname3 As TextBox
    Friend WithEvents Button3 As Button
    Friend WithEvents pbKSign2 As PictureBox
    Friend WithEvents txtKAdd2 As TextBox
    Friend WithEvents txtdesig2 As TextBox
    Friend WithEvents txtKname2 As TextBox
    Friend WithEvents Button2 As Button
    Friend WithEvents txtSContact3 As TextBox
    Friend WithEvents txtCPerson3 As TextBox
    Friend WithEvents txtCname3 As TextBox
    Friend WithEvents txtSContact2 As TextBox
    Friend WithEvents txtCPerson2 As TextBox
    Friend WithEvents txtCname2 As TextBox
    Friend WithEvents txtSContact1 As TextBox
    Friend WithEvents txtCPerson1 As TextBox
    Friend WithEvents txtCname1 As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents pbOwner As PictureBox
    Friend WithEvents Button5 As Button
    Friend WithEvents Panel3 As Panel
    ''' <summary>
    ''' Each CheckBox exposes a Boolean Checked property, and ThreeState is off unless set
    ''' otherwise, so each box reads as only checked or unchecked.
    ''' </summary>
    Friend WithEvents cbCInvoice As CheckBox
    Friend WithEvents cbBussLocation As CheckBox
    Friend WithEvents cbCCorp As CheckBox
    Friend WithEvents cbBIR As CheckBox
    Friend WithEvents cbBStatement As CheckBox
    Friend WithEvents cbDTI As CheckBox
    Friend WithEvents cbMPermit As CheckBox
    Friend WithEvents Label23 As Label
    Friend WithEvents txtACCno2 As TextBox
    Friend WithEvents txtBname2 As TextBox
    Friend WithEvents txtACCno1 As TextBox
    Friend WithEvents txtBname1 As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Button6 As Button
    Friend WithEvents pbRSign2 As PictureBox
    Friend WithEvents txtRAdd2 As TextBox
    Friend WithEvents txtRdesignation2 As TextBox
    Friend WithEvents txtRname2 As TextBox
    Friend WithEvents Button9 As Button
    Friend WithEvents pbRSign1 As PictureBox
    Friend WithEvents txtRAdd1 As TextBox
    Friend WithEvents txtRdesignation1 As TextBox
    Friend WithEvents txtRName1 As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Button7 As Button
    Friend WithEvents pbPOSign2 As PictureBox
    Friend WithEvents txtPOAdd2 As TextBox
    Friend WithEvents txtPODesig2 As TextBox
    Friend WithEvents txtPOName2 As TextBox
    Friend WithEvents Button8 As Button
    Friend WithEvents pbPOSign1 As PictureBox
    Friend WithEvents txtPOAdd1 As TextBox
    Friend WithEvents txtPODesig1 As TextBox
    Friend WithEvents txtPOName1 As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents txtACL As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents txtrCL As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents txtSmName As TextBox
    Friend WithEvents txtSmCode As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents txtUserName As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents txtUserID As TextBox
    Friend WithEvents Label47 As Label
    Friend WithEvents txtLdateModi As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents txtCdate As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents txtCUserName As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents txtCuserID As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents Button12 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents txtRemark As TextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents txtType As TextBox
    Friend WithEvents Button13 As Button
    ''' <summary>
    ''' A DateTimePicker always holds some date value and cannot be blank unless ShowCheckBox is
    ''' used, so the picker alone cannot show that a date is absent.
    ''' </summary>
    Friend WithEvents dateOrg As DateTimePicker
    Friend WithEvents dateApp As DateTimePicker
    Friend WithEvents Label49 As Label
    Friend WithEvents txtCategory As TextBox
    Friend WithEvents cboCategory As ComboBox
    Friend WithEvents Label50 As Label
    Friend WithEvents txtPath As TextBox
    Friend WithEvents txtpath2 As TextBox
    Friend WithEvents Button14 As Button
    Friend WithEvents txtWye As TextBox
    Friend WithEvents Label51 As Label
    Friend WithEvents txtWACL As TextBox
    Friend WithEvents txtWRCL As TextBox
    Friend WithEvents txtMulti As TextBox
    ''' <summary>
    ''' Although its name starts like the text-box fields, txtMcode is declared as a Label. It
    ''' exposes Text but none of the TextBox members such as ReadOnly or SelectionStart, and the
    ''' user cannot type into it.
    ''' </summary>
    Friend WithEvents txtMcode As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents pbBb1 As PictureBox
    Friend WithEvents pbBa1 As PictureBox
    Friend WithEvents Button16 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents pbBb2 As PictureBox
    Friend WithEvents pbBa2 As PictureBox
    Friend WithEvents Button17 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents txtOwnerTelNo As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents txtBusstelno As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents txtRcsAcL As TextBox
    Friend WithEvents txtRcsRcL As TextBox
    Friend WithEvents Button19 As Button
    Friend WithEvents txtPathStore As TextBox
    Friend WithEvents Button20 As Button
    Friend WithEvents pbStore As PictureBox
    Friend WithEvents txtEadd As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents dateBDate As DateTimePicker
    Friend WithEvents Label59 As Label
    ''' <summary>
    ''' These check boxes sit beside the date pickers declared above. Their Checked value is
    ''' separate from each picker's Value, so any link between them lives in the code that reads
    ''' both.
    ''' </summary>
    Friend WithEvents cNADateApply As CheckBox
    Friend WithEvents cNADateOrg As CheckBox
    Friend WithEvents cNABdate As CheckBox
    Friend WithEvents Label58 As Label
    Friend WithEvents txtAreaCode As TextBox
    Friend WithEvents txtCity As TextBox
    Friend WithEvents cboTerm As ComboBox
    Friend WithEvents Label60 As Label
    Friend WithEvents checkDeclaredAccount As CheckBox
    Friend WithEvents pbDti As PictureBox
    Friend WithEvents pbMayor As PictureBox
    Friend WithEvents Button22 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Label62 As Label
    Friend WithEvents Label61 As Label

    ''' <summary>
    ''' Dim at class level makes these fields Private to the form, and all methods share a single
    ''' command and reader. An open SqlDataReader keeps its connection busy, so a reader held here
    ''' has to be closed before that connection runs another command, unless multiple active result
    ''' sets are enabled.
    ''' </summary>
    Dim SQLCommand As SqlCommand
    Dim DR As SqlDataReader
    ''' <summary>
    ''' Byte arrays start as Nothing until assigned, so code that reads one before it is filled must
    ''' handle Nothing. Arrays are reference types, so assigning one of these fields to another
    ''' makes both refer to the same array rather than a copy.
    ''' </summary>
    Dim OwnerImage As Byte()
    Dim ownerSign As Byte()
    Dim KeySign1 As Byte()
    Dim KeySign2 As Byte()
    Dim KeySign3 As Byte()
    Dim POSign1 As Byte()
    Dim POSign2 As Byte()
    Dim RSign1 As Byte()
    Dim RSign2 As Byte()
    Dim BSigna1 As Byte()
    Dim BSigna2 As Byte()
    Dim BSignb1 As Byte()
    Dim BSignb2 As Byte()
    ''' <summary>
    ''' These two arrays follow the same rules as the fields above: Nothing until set, and shared by
    ''' reference when assigned to another variable.
    ''' </summary>
    Dim imageMayorPermit As Byte()
    Dim imageDti As Byte()
    ''' <summary>
    ''' These String fields default to Nothing. With Visual Basic's = operator, Nothing compares
    ''' equal to a zero-length string, while calling an instance method on a Nothing value throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim MPermit As String
    Dim DTIReg As String
    Dim CInvoice As String
    Dim BStatement As String
    Dim CCorp As String
    Dim BIR As String
    Dim BussLocation As String
    ''' <summary>
    ''' This field belongs with the other form-level strings and is likewise Nothing until some
    ''' method assigns it.
    ''' </summary>
    Dim CItemp As String
    'store
    Dim StoreImage As Byte()
End Class
