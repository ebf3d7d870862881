''' <summary>
''' Lets a list create a record, or view or delete one by key.
''' </summary>
Public Interface ICrudListEntryBridge
    Sub NewFromList()
    Sub ViewFromList(ByVal keyValue As Object)
    Sub DeleteFromList(ByVal keyValue As Object)
End Interface
