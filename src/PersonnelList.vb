''' <summary>
''' Describes the WAREHOUSE_PERSONNEL table to code that works through ICrudList: which columns
''' exist, which column keys and orders the rows, which columns can be searched, and which form
''' edits a record. Each member returns fixed values, so the class holds no state.
''' </summary>
Public Class PersonnelList
    Implements ICrudList
    Public Function TableName() As String Implements ICrudList.TableName
        TableName = "WAREHOUSE_PERSONNEL"
    End Function
    Public Function TableDisplayName() As String Implements ICrudList.TableDisplayName
        TableDisplayName = "Warehouse Personnel"
    End Function
    Public Function FieldList() As System.Collections.Generic.List(Of String) Implements ICrudList.FieldList
        ' A new list is built on each call, so a caller can change the result without affecting
        ' later calls.
        Dim t As New List(Of String)
        t.Add("CODE")
        t.Add("FIRST_NAME")
        t.Add("LAST_NAME")
        t.Add("TYPE")
        t.Add("ACTIVE")
        Return t
    End Function
    Public Function KeyField() As String Implements ICrudList.KeyField
        KeyField = "CODE"
    End Function
    Public Function SortField() As String Implements ICrudList.SortField
        SortField = "CODE"
    End Function
    Public Function DataEntryForm() As ICrudListEntryBridge Implements ICrudList.DataEntryForm
        ' My.Forms gives the project's default instance of the form, created on first access
        ' rather than a new form per call.
        Return My.Forms.frmWarehousePersonnel
    End Function
    Public Function HasArchiveField() As Boolean Implements ICrudList.HasArchiveField
        HasArchiveField = True
    End Function
    Public Function SearchFieldList() As System.Collections.Generic.List(Of String) Implements ICrudList.SearchFieldList
        ' Holds the same columns as FieldList, so every listed column is searchable.
        Dim t As New List(Of String)
        t.Add("CODE")
        t.Add("FIRST_NAME")
        t.Add("LAST_NAME")
        t.Add("TYPE")
        t.Add("ACTIVE")
        Return t
    End Function
End Class
