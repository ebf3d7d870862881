''' <summary>
''' Binds the GL_CHART_ACCOUNT_CLASS table to this MDI child form through one AbstractCrud helper.
''' The form registers itself as the helper's CrudData and answers its queries with the table name,
''' field list, column-to-control map and archive label. The buttons and the list-bridge calls all
''' hand their work to that helper, so initComponents must run before any of them.
''' </summary>
Public Class frmChartAccountClass
    Implements ICrudData
    Implements ICrudListEntryBridge
    Private crudAction As AbstractCrud = New AbstractCrud()
    ''' <summary>
    ''' Makes initComponents run once, whether it is reached from Load or from a list call.
    ''' </summary>
    Private init As Boolean = False

    Private Sub frmChartAccountClass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        initComponents()
    End Sub

    Private Sub initComponents()
        If init Then
            'Do Nothing!
        Else
            ' The helper has to know this form before its own initComponents runs, so these two
            ' lines keep this order.
            crudAction.CrudData = Me
            crudAction.initComponents()
            init = True
        End If
    End Sub

    Public Function crudArchivedLabel() As Label Implements ICrudData.crudArchivedLabel
        Return Me.lblArchive
    End Function

    Public Function crudExtendedValidation() As Boolean Implements ICrudData.crudExtendedValidation
        Return True
    End Function

    Public Function crudFields() As List(Of CrudField) Implements ICrudData.crudFields
        Dim flds As List(Of CrudField) = New List(Of CrudField)
        flds.Add(New CrudField("ID", "ID", CrudField.CrudFieldType.TEXT, True, True, True))
        flds.Add(New CrudField("NAME", "Name", CrudField.CrudFieldType.TEXT, False, True, False))
        flds.Add(New CrudField("DESCRIPTION", "Description", CrudField.CrudFieldType.TEXT, False, True, False))
        flds.Add(New CrudField("SORT_INDEX", "Sort Index", CrudField.CrudFieldType.NUM_DOUBLE, False, False, False))
        Return flds
    End Function

    Public Function crudTableName() As String Implements ICrudData.crudTableName
        Return "GL_CHART_ACCOUNT_CLASS"
    End Function

    ''' <summary>
    ''' Maps the four edited columns plus four created and modified audit columns, so this map has
    ''' eight keys while crudFields lists four.
    ''' </summary>
    Public Function crudUIMap() As Dictionary(Of String, Control) Implements ICrudData.crudUIMap
        Dim map As Dictionary(Of String, Control) = New Dictionary(Of String, Control)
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


    ''' <summary>
    ''' A list can ask for a delete before the form has ever been shown, when Load has not fired, so
    ''' the helper is wired here first.
    ''' </summary>
    Public Sub DeleteFromList(keyValue As Object) Implements ICrudListEntryBridge.DeleteFromList
        Me.initComponents()
        Me.crudAction.delete(keyValue)
    End Sub

    Public Sub NewFromList() Implements ICrudListEntryBridge.NewFromList
        ' Showing the form for the first time raises Load, which wires the helper before newEntry
        ' runs.
        Me.Visible = True
        Me.BringToFront()
        Me.crudAction.newEntry()
    End Sub

    Public Sub ViewFromList(keyValue As Object) Implements ICrudListEntryBridge.ViewFromList
        Me.Visible = True
        Me.BringToFront()
        Me.crudAction.loadDataModel(keyValue)
    End Sub
End Class
