''' <summary>
''' Describes the GL_CHART_ACCOUNT table to ICrudList code: five columns including TYPE_ID and
''' CLASS_ID, key ID, sort by SORT_INDEX and frmChartAccount as its entry form. Members keep no
''' state and return constants or new lists, so they may be called in any order.
''' </summary>
Public Class ChartAccountList
    Implements ICrudList

    Public Function DataEntryForm() As ICrudListEntryBridge Implements ICrudList.DataEntryForm
        Return frmChartAccount
    End Function

    Public Function FieldList() As List(Of String) Implements ICrudList.FieldList
        Dim fld As New List(Of String)

        fld.Add("ID")
        fld.Add("NAME")
        fld.Add("DESCRIPTION")
        fld.Add("TYPE_ID")
        fld.Add("CLASS_ID")

        Return fld
    End Function

    Public Function KeyField() As String Implements ICrudList.KeyField
        Return "ID"
    End Function

    Public Function SortField() As String Implements ICrudList.SortField
        ' SORT_INDEX is not among the FieldList columns, so the sort column is not one of the
        ' listed columns.
        Return "SORT_INDEX"
    End Function

    Public Function TableDisplayName() As String Implements ICrudList.TableDisplayName
        Return "Chart of Accounts"
    End Function

    Public Function TableName() As String Implements ICrudList.TableName
        Return "GL_CHART_ACCOUNT"
    End Function

    Public Function HasArchiveField() As Boolean Implements ICrudList.HasArchiveField
        Return True
    End Function

    Public Function SearchFieldList() As List(Of String) Implements ICrudList.SearchFieldList
        ' Search columns repeat FieldList in the same order, but as a separate list, so a column
        ' added to one is not added to the other.
        Dim fld As New List(Of String)

        fld.Add("ID")
        fld.Add("NAME")
        fld.Add("DESCRIPTION")
        fld.Add("TYPE_ID")
        fld.Add("CLASS_ID")

        Return fld
    End Function
End Class
