''' <summary>
''' Describes the GL_CHART_ACCOUNT_CLASS table to code that works through ICrudList: its three
''' columns, key, sort column, search columns and entry form. Every member returns a constant or a
''' newly built list, so the class keeps no state and its members can be called in any order.
''' </summary>
Public Class ChartAccountClassList
    Implements ICrudList
    Public Function FieldList() As List(Of String) Implements ICrudList.FieldList
        ' A new list is built on each call, so a caller that edits it does not change what later
        ' calls return.
        Dim fld As New List(Of String)
        fld.Add("ID")
        fld.Add("NAME")
        fld.Add("DESCRIPTION")
        Return fld
    End Function

    Public Function KeyField() As String Implements ICrudList.KeyField
        Return "ID"
    End Function

    Public Function TableDisplayName() As String Implements ICrudList.TableDisplayName
        Return "Chart of account class"
    End Function

    Public Function TableName() As String Implements ICrudList.TableName
        Return "GL_CHART_ACCOUNT_CLASS"
    End Function

    Public Function SortField() As String Implements ICrudList.SortField
        ' SORT_INDEX is not one of the FieldList columns.
        Return "SORT_INDEX"
    End Function

    Public Function DataEntryForm() As ICrudListEntryBridge Implements ICrudList.DataEntryForm
        Return frmChartAccountClass
    End Function

    Public Function HasArchiveField() As Boolean Implements ICrudList.HasArchiveField
        Return True
    End Function

    Public Function SearchFieldList() As List(Of String) Implements ICrudList.SearchFieldList
        Dim s As New List(Of String)
        s.Add("ID")
        s.Add("NAME")
        s.Add("DESCRIPTION")
        Return s
    End Function
End Class
