''' <summary>
''' Describes the CIS table to ICrudList code, keyed by CUSTCODE rather than ID. Unlike the
''' chart-of-account lists, it sorts by the key column itself and returns False from
''' HasArchiveField. Its five listed columns double as its search columns, and each list is rebuilt
''' per call, so nothing is shared between calls.
''' </summary>
Public Class CustomerInfoList
    Implements ICrudList

    Public Function TableName() As String Implements ICrudList.TableName
        Return "CIS"
    End Function

    Public Function TableDisplayName() As String Implements ICrudList.TableDisplayName
        Return "Customer Information Sheet"
    End Function

    Public Function FieldList() As List(Of String) Implements ICrudList.FieldList
        Dim fld As New List(Of String)

        fld.Add("CUSTCODE")
        fld.Add("MULCODE")
        fld.Add("BUSSNAME")
        fld.Add("AREACODE")
        fld.Add("BUSSTYPEID")

        Return fld
    End Function

    Public Function KeyField() As String Implements ICrudList.KeyField
        Return "CUSTCODE"
    End Function

    Public Function SortField() As String Implements ICrudList.SortField
        ' Sorting by the key puts rows in CUSTCODE order.
        Return "CUSTCODE"
    End Function

    Public Function DataEntryForm() As ICrudListEntryBridge Implements ICrudList.DataEntryForm
        Return frmCIS
    End Function

    Public Function HasArchiveField() As Boolean Implements ICrudList.HasArchiveField
        ' False here, where the three chart-of-account lists return True.
        Return False
    End Function

    Public Function SearchFieldList() As List(Of String) Implements ICrudList.SearchFieldList
        Dim fld As New List(Of String)

        fld.Add("CUSTCODE")
        fld.Add("MULCODE")
        fld.Add("BUSSNAME")
        fld.Add("AREACODE")
        fld.Add("BUSSTYPEID")

        Return fld
    End Function
End Class
