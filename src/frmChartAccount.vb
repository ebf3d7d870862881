''' <summary>
''' Edits rows of the GL_CHART_ACCOUNT table through a shared AbstractCrud helper. The form passes
''' itself to that helper as its ICrudData source, supplying the table name, the field definitions,
''' a validation hook and a map from column names to on-screen controls. Its buttons and the
''' ICrudListEntryBridge methods, which a list screen calls, both route into the same helper for
''' saving, deleting, starting a new entry and loading a record. initComponents must run before the
''' helper is used: the Load event runs it, and DeleteFromList calls it directly.
''' </summary>
Public Class frmChartAccount
    Implements ICrudData, ICrudListEntryBridge

    Dim crudAction As New AbstractCrud
    Dim init As Boolean = False
    Private Sub initComponents()
        If init = True Then
            Exit Sub
        End If

        ' The helper gets this form as its data source before its own setup runs.
        crudAction.CrudData = Me
        crudAction.initComponents()
    End Sub
    Private Sub frmChartAccount_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Opens the form inside the main window through frmMain's default instance.
        Me.MdiParent = frmMain
        initComponents()
    End Sub

    Public Function crudArchivedLabel() As Label Implements ICrudData.crudArchivedLabel
        Return lblArchive
    End Function

    Public Function crudExtendedValidation() As Boolean Implements ICrudData.crudExtendedValidation
        ' Adds no checks of its own, so this hook always reports the entry as valid.
        Return True
    End Function

    Public Function crudFields() As List(Of CrudField) Implements ICrudData.crudFields
        Dim list As New List(Of CrudField)
        list.Add(New CrudField("ID", "ID", CrudField.CrudFieldType.TEXT, True, True, True))
        list.Add(New CrudField("NAME", "Name", CrudField.CrudFieldType.TEXT, False, True))
        list.Add(New CrudField("DESCRIPTION", "Description", CrudField.CrudFieldType.TEXT))
        ' The stored value is an ID from GL_CHART_ACCOUNT_TYPE, shown to the user by that row's
        ' NAME. Both are handled as text.
        Dim f As New CrudField("TYPE_ID", "Type ID", CrudField.CrudFieldType.REFERENCE, False, True)
        f.ReferenceTable = "GL_CHART_ACCOUNT_TYPE"
        f.ReferenceColumn = "ID"
        f.ReferenceDisplayColumn = "NAME"
        f.SourceReferenceType = CrudField.CrudFieldType.TEXT
        f.DisplayReferenceType = CrudField.CrudFieldType.TEXT
        list.Add(f)

        ' f now points to a new instance, so the type field already in the list is left unchanged.
        f = New CrudField("CLASS_ID", "Class ID", CrudField.CrudFieldType.REFERENCE, False, True)
        f.ReferenceTable = "GL_CHART_ACCOUNT_CLASS"
        f.ReferenceColumn = "ID"
        f.ReferenceDisplayColumn = "NAME"
        f.SourceReferenceType = CrudField.CrudFieldType.TEXT
        f.DisplayReferenceType = CrudField.CrudFieldType.TEXT
        list.Add(f)

        list.Add(New CrudField("SORT_INDEX", "Sort Index", CrudField.CrudFieldType.NUM_DOUBLE))
        list.Add(New CrudField("PRINT_DISPLAY", "Print Display", CrudField.CrudFieldType.TEXT))
        ' The fifth argument is skipped, so it keeps its default.
        list.Add(New CrudField("ACTIVE", "Active", CrudField.CrudFieldType.BOOL, False, , True))

        Return list
    End Function

    Public Function crudTableName() As String Implements ICrudData.crudTableName
        Return "GL_CHART_ACCOUNT"
    End Function

    Public Function crudUIMap() As Dictionary(Of String, Control) Implements ICrudData.crudUIMap
        Dim map As New Dictionary(Of String, Control)
        map.Add("ID", txtno)
        map.Add("NAME", txtName)
        map.Add("DESCRIPTION", txtDescription)
        map.Add("TYPE_ID", cboType)
        map.Add("CLASS_ID", cboClass)
        map.Add("PRINT_DISPLAY", txtDisplay)
        map.Add("ACTIVE", checkActive)
        map.Add("SORT_INDEX", txtSort)

        ' These audit columns have controls but no entries in crudFields.
        map.Add("DATE_CREATED", txtCreateDate)
        map.Add("CREATED_BY", txtCreateUserID)
        map.Add("DATE_MODIFIED", txtUpdateDate)
        map.Add("MODIFIED_BY", txtUpdateuserID)

        Return map
    End Function

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        crudAction.save()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        crudAction.delete()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        crudAction.newEntry()
    End Sub

    Public Sub DeleteFromList(keyValue As Object) Implements ICrudListEntryBridge.DeleteFromList
        ' Runs setup itself because a list can call this without the form having loaded.
        Me.initComponents()
        crudAction.delete(keyValue)
    End Sub

    Public Sub NewFromList() Implements ICrudListEntryBridge.NewFromList
        ' The form is shown and brought to the front before the helper clears it for a new entry.
        Me.Visible = True
        Me.BringToFront()
        crudAction.newEntry()
    End Sub

    Public Sub ViewFromList(keyValue As Object) Implements ICrudListEntryBridge.ViewFromList
        Me.Visible = True
        Me.BringToFront()
        ' Asks the helper to load the record whose key is keyValue.
        crudAction.loadDataModel(keyValue)
    End Sub

End Class
