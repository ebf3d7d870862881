''' <summary>
''' Describes the CUSTOMER table to ICrudList code: four columns, key CUSTCODE, entry form
''' frmCustomer and HasArchiveField False. Every member returns a constant or a new list.
''' </summary>
Public Class CutomerPartialList
    Implements ICrudList

    Public Function TableName() As String Implements ICrudList.TableName
        Return "CUSTOMER"
    End Function

    Public Function TableDisplayName() As String Implements ICrudList.TableDisplayName
        Return "Customer"
    End Function

    Public Function FieldList() As List(Of String) Implements ICrudList.FieldList
        Dim fld As New List(Of String)
        fld.Add("CUSTCODE")
        fld.Add("CUSTNAME")
        fld.Add("AREACODE")
        fld.Add("CHNCODE")
        Return fld
    End Function

    Public Function KeyField() As String Implements ICrudList.KeyField
        Return "CUSTCODE"
    End Function

    Public Function SortField() As String Implements ICrudList.SortField
        ' The sort column is AREACODE, not the key, so rows can come out grouped by area rather
        ' than in CUSTCODE order.
        Return "AREACODE"
    End Function

    Public Function DataEntryForm() As ICrudListEntryBridge Implements ICrudList.DataEntryForm
        Return frmCustomer
    End Function

    Public Function HasArchiveField() As Boolean Implements ICrudList.HasArchiveField
        Return False
    End Function

    Public Function SearchFieldList() As List(Of String) Implements ICrudList.SearchFieldList
        ' The same four columns as FieldList, in a new list.
        Dim f As New List(Of String)

        f.Add("CUSTCODE")
        f.Add("CUSTNAME")
        f.Add("AREACODE")
        f.Add("CHNCODE")

        Return f
    End Function
End Class
