''' <summary>
''' One column of a generic entry form: its name, its label for messages, its kind, and whether it
''' is the key, required, or unique. A REFERENCE field stores ReferenceColumn of ReferenceTable
''' and shows its ReferenceDisplayColumn.
''' </summary>
Public Class CrudField
    Public Enum CrudFieldType
        TEXT
        NUM_DOUBLE
        BOOL
        REFERENCE
    End Enum

    Public Property Name As String
    Public Property Label As String
    Public Property FieldType As CrudFieldType
    Public Property IsKey As Boolean
    Public Property Required As Boolean
    Public Property Unique As Boolean
    Public Property ReferenceTable As String
    Public Property ReferenceColumn As String
    Public Property ReferenceDisplayColumn As String
    Public Property SourceReferenceType As CrudFieldType
    Public Property DisplayReferenceType As CrudFieldType

    Public Sub New(ByVal name As String, ByVal label As String, ByVal type As CrudFieldType, Optional ByVal isKey As Boolean = False, Optional ByVal required As Boolean = False, Optional ByVal unique As Boolean = False)
        Me.Name = name
        Me.Label = label
        Me.FieldType = type
        Me.IsKey = isKey
        Me.Required = required
        Me.Unique = unique
    End Sub
End Class
