''' <summary>
''' Supplies a table name, its fields, controls keyed by name, an extra validation result and a
''' label.
''' </summary>
Public Interface ICrudData
    Function crudTableName() As String
    Function crudFields() As List(Of CrudField)
    Function crudUIMap() As Dictionary(Of String, Control)
    Function crudExtendedValidation() As Boolean
    Function crudArchivedLabel() As Label
End Interface
