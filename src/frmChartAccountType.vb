''' <summary>
''' Edits chart-of-account-type records in GL_CHART_ACCOUNT_TYPE by describing them to a shared
''' AbstractCrud helper and routing button clicks and list-bridge calls to it. Through ICrudData the
''' form supplies the table name, the field list, the column-to-control map and the archive label.
''' Setup hands the form to the helper once, either on Load or when the list requests a delete.
''' </summary>
Public Class frmChartAccountType
    Implements ICrudData, ICrudListEntryBridge

    Private crudAction As New AbstractCrud()
    Private init As Boolean = False

    ''' <summary>
    ''' Registers this form as the helper's data source before the helper's own setup runs. The init
    ''' flag makes any later call return early, so setup happens only once, whichever path calls it
    ''' first.
    ''' </summary>
    Private Sub initComponents()
        If init Then
            Return
        End If

        crudAction.CrudData = Me
        crudAction.initComponents()
        init = True

    End Sub

    Public Function crudFields() As System.Collections.Generic.List(Of CrudField) Implements ICrudData.crudFields
        Dim list As New Generic.List(Of CrudField)

        list.Add(New CrudField("ID", "ID", CrudField.CrudFieldType.TEXT, True, True, True))
        list.Add(New CrudField("NAME", "Name", CrudField.CrudFieldType.TEXT, False, True, False))
        list.Add(New CrudField("DESCRIPTION", "Description", CrudField.CrudFieldType.TEXT, False, True, False))
        list.Add(New CrudField("SORT_INDEX", "Sort Index", CrudField.CrudFieldType.NUM_DOUBLE, False, False, False))

        Return list
    End Function

    Public Function crudTableName() As String Implements ICrudData.crudTableName
        Return "GL_CHART_ACCOUNT_TYPE"
    End Function

    ''' <summary>
    ''' The four audit columns here have controls but no entry in crudFields.
    ''' </summary>
    Public Function crudUIMap() As System.Collections.Generic.Dictionary(Of String, System.Windows.Forms.Control) Implements ICrudData.crudUIMap
        Dim map As New Generic.Dictionary(Of String, Control)

        map.Add("ID", txtno)
        map.Add("NAME", txtName)
        map.Add("DESCRIPTION", txtDescription)
        map.Add("SORT_INDEX", txtSort)

        map.Add("DATE_CREATED", txtCreateDate)
        map.Add("CREATED_BY", txtCreateUserID)
        map.Add("DATE_MODIFIED", txtUpdateDate)
        map.Add("MODIFIED_BY", txtUpdateuserID)

        Return map
    End Function

    ''' <summary>
    ''' Adds no checks of its own and returns True for every entry.
    ''' </summary>
    Public Function crudExtendedValidation() As Boolean Implements ICrudData.crudExtendedValidation
        Return True
    End Function

    Public Function crudArchivedLabel() As Label Implements ICrudData.crudArchivedLabel
        Return lblArchive
    End Function

    Private Sub frmChartAccountType_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain

        initComponents()
    End Sub

    ''' <summary>
    ''' The buttons are wired by number: 5 closes the form, 2 deletes, 1 saves and 3 starts a new
    ''' entry.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        crudAction.delete()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        crudAction.save()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        crudAction.newEntry()
    End Sub

    ''' <summary>
    ''' Calls initComponents first, because a list can request a delete before this form has loaded.
    ''' </summary>
    Public Sub DeleteFromList(keyValue As Object) Implements ICrudListEntryBridge.DeleteFromList
        initComponents()
        crudAction.delete(keyValue)
    End Sub

    Public Sub NewFromList() Implements ICrudListEntryBridge.NewFromList
        Visible = True
        BringToFront()

        crudAction.newEntry()
    End Sub

    Public Sub ViewFromList(keyValue As Object) Implements ICrudListEntryBridge.ViewFromList
        Visible = True
        BringToFront()

        crudAction.loadDataModel(keyValue)
    End Sub

End Class
