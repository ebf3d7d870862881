''' <summary>
''' Describes a listed table: names, shown and searched fields, key and sort field, archive flag,
''' and entry bridge.
''' </summary>
Public Interface ICrudList
    Function TableName() As String
    Function TableDisplayName() As String
    Function FieldList() As List(Of String)
    Function KeyField() As String
    Function SortField() As String
    Function DataEntryForm() As ICrudListEntryBridge
    Function HasArchiveField() As Boolean
    Function SearchFieldList() As List(Of String)
End Interface
