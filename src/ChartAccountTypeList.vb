''' <summary>
''' Describes GL_CHART_ACCOUNT_TYPE to ICrudList code in the same shape as the account class
''' description: three columns, key ID, sort by SORT_INDEX, HasArchiveField True and
''' frmChartAccountType as the entry form. Members are stateless and may be called in any order.
''' </summary>
Public Class ChartAccountTypeList
    Implements ICrudList

    Public Function DataEntryForm() As ICrudListEntryBridge Implements ICrudList.DataEntryForm
        ' frmChartAccountType is returned as an ICrudListEntryBridge, so it has to convert to that
        ' interface.
        Return frmChartAccountType
    End Function

    Public Function FieldList() As List(Of String) Implements ICrudList.FieldList
        Dim fld As New List(Of String)

        fld.Add("ID")
        fld.Add("NAME")
        fld.Add("DESCRIPTION")

        Return fld
    End Function

    Public Function KeyField() As String Implements ICrudList.KeyField
        Return "ID"
    End Function

    Public Function SortField() As String Implements ICrudList.SortField
        Return "SORT_INDEX"
    End Function

    Public Function TableDisplayName() As String Implements ICrudList.TableDisplayName
        Return "Chart of account type"
    End Function

    Public Function TableName() As String Implements ICrudList.TableName
        Return "GL_CHART_ACCOUNT_TYPE"
    End Function

    Public Function HasArchiveField() As Boolean Implements ICrudList.HasArchiveField
        Return True
    End Function

    Public Function SearchFieldList() As List(Of String) Implements ICrudList.SearchFieldList
        ' A fresh list on every call, holding the same three columns as FieldList.
        Dim fld As New List(Of String)

        fld.Add("ID")
        fld.Add("NAME")
        fld.Add("DESCRIPTION")

        Return fld
    End Function
End Class
