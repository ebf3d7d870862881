''' <summary>
''' Edits warehouse personnel records by giving a shared AbstractCrud helper the table name, the
''' column definitions and a map from columns to controls, then handing new, load, save and delete
''' to it. initComponents links this form to the helper once; the Load event calls it, and so does
''' DeleteFromList. List screens use the bridge methods to open a blank or existing record, or to
''' delete one, through this form.
''' </summary>
Public Class frmWarehousePersonnel
    Implements ICrudData, ICrudListEntryBridge

    Dim crudAction As AbstractCrud = New AbstractCrud


    ''' <summary>
    ''' Keeps the helper from being linked twice, since Load and DeleteFromList both call
    ''' initComponents.
    ''' </summary>
    Dim init As Boolean = False

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub initComponents()
        If init Then
            Exit Sub
        End If
        ' The form becomes the helper's data source before the helper initializes.
        crudAction.CrudData = Me
        crudAction.initComponents()
        init = True


    End Sub

    Private Sub frmWarehousePersonnel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        initComponents()

    End Sub

    Public Function crudTableName() As String Implements ICrudData.crudTableName
        Return "WAREHOUSE_PERSONNEL"
    End Function

    Public Function crudFields() As List(Of CrudField) Implements ICrudData.crudFields
        Dim cruds As List(Of CrudField) = New List(Of CrudField)()

        cruds.Add(New CrudField("CODE", "Code", CrudField.CrudFieldType.TEXT, True, True, True))
        cruds.Add(New CrudField("FIRST_NAME", "First Name", CrudField.CrudFieldType.TEXT, False, True, False))
        cruds.Add(New CrudField("LAST_NAME", "Last Name", CrudField.CrudFieldType.TEXT, False, True, False))
        ' TYPE is set up as a reference: its value is an ID in WAREHOUSE_PERSONNEL_TYPE, shown by
        ' that table's NAME column through cboType.
        Dim cf As CrudField = New CrudField("TYPE", "Type", CrudField.CrudFieldType.REFERENCE, False, True, False) With {
           .ReferenceTable = "WAREHOUSE_PERSONNEL_TYPE",
        .ReferenceColumn = "ID",
        .ReferenceDisplayColumn = "NAME",
             .SourceReferenceType = CrudField.CrudFieldType.TEXT,
             .DisplayReferenceType = CrudField.CrudFieldType.TEXT
        }
        cruds.Add(cf)
        cruds.Add(New CrudField("ACTIVE", "Active", CrudField.CrudFieldType.BOOL, False, False, True))
        Return cruds
    End Function

    Public Function crudUIMap() As Dictionary(Of String, Control) Implements ICrudData.crudUIMap
        Dim map As Dictionary(Of String, Control) = New Dictionary(Of String, Control)
        map.Add("CODE", txtno)
        map.Add("FIRST_NAME", txtFirstName)
        map.Add("LAST_NAME", txtLastName)
        map.Add("TYPE", cboType)
        map.Add("ACTIVE", checkActive)

        ' The audit columns get controls here even though crudFields does not declare them.
        map.Add("DATE_CREATED", txtCreateDate)
        map.Add("CREATED_BY", txtCreateUserID)

        map.Add("DATE_MODIFIED", txtUpdateDate)
        map.Add("MODIFIED_BY", txtUpdateuserID)
        Return map

    End Function

    Public Function crudExtendedValidation() As Boolean Implements ICrudData.crudExtendedValidation
        ' No checks beyond the helper's own, so this always returns True.
        Return True

    End Function

    Public Function crudArchivedLabel() As Label Implements ICrudData.crudArchivedLabel
        Return lblArchive
    End Function

    Public Sub NewFromList() Implements ICrudListEntryBridge.NewFromList
        Me.Visible = True
        Me.BringToFront()
        crudAction.newEntry()
    End Sub

    Public Sub ViewFromList(KeyValue As Object) Implements ICrudListEntryBridge.ViewFromList
        Me.Visible = True
        Me.BringToFront()
        crudAction.loadDataModel(KeyValue)
    End Sub


    ''' <summary>
    ''' Unlike the other bridge methods, this one does not make the form visible, so Load may not
    ''' have run yet.
    ''' </summary>
    Public Sub DeleteFromList(KeyValue As Object) Implements ICrudListEntryBridge.DeleteFromList
        initComponents()
        crudAction.delete(KeyValue)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        crudAction.save()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Unlike DeleteFromList, passes no key and leaves the choice of record to the helper.
        crudAction.delete()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        crudAction.newEntry()
    End Sub

End Class
