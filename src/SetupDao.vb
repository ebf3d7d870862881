''' <summary>
''' Server settings in SETUP: one row per key (NAME), with its module, label, description, visible
''' flag, group and text value.
''' </summary>
Public Class SetupDao
    Public Const KEY_AUTO_UPDATE As String = "AUTO_UPDATE"
    Public Const KEY_CUSTOMER_BLOCK_INVOICE_COUNT As String = "CUSTOMER_BLOCK_INVOICE_COUNT"
    Public Const KEY_DELIVERY_DATE As String = "DELIVERY_DATE"
    Public Const KEY_NEGATIVE_INVENTORY As String = "NEGATIVE_INVENTORY"
    Public Const KEY_TERM_EXCLUDE As String = "TERM_EXCLUDE"

    Public Function getSetup(ByVal key As String) As DataTable
        Dim dao As New BaseDao
        Return dao.querySP("SETUP_SELECT", New Dictionary(Of String, Object) From {{"@NAME", key}})
    End Function

    ''' <summary>
    ''' The key's text value, or "" when the key is not set.
    ''' </summary>
    Public Function getString(ByVal key As String) As String
        Dim setting As DataTable = getSetup(key)
        If setting.Rows.Count <= 0 Then Return ""
        Return setting.Rows(0)("TEXT_VALUE").ToString
    End Function

    ''' <summary>
    ''' True when the value is "TRUE" in any case; a missing key is False.
    ''' </summary>
    Public Function getBoolean(ByVal key As String) As Boolean
        Return String.Compare("TRUE", getString(key).Trim, True) = 0
    End Function

    Public Sub saveSetup(ByVal key As String, ByVal moduleName As String, ByVal label As String, ByVal description As String, ByVal visible As Boolean, ByVal group As String, ByVal value As String)
        Dim dao As New BaseDao
        dao.executeSP("SETUP_SAVE", setupParameters(key, moduleName, label, description, visible, group, value))
    End Sub

    Public Sub updateSetup(ByVal key As String, ByVal moduleName As String, ByVal label As String, ByVal description As String, ByVal visible As Boolean, ByVal group As String, ByVal value As String)
        Dim dao As New BaseDao
        dao.executeSP("SETUP_UPDATE", setupParameters(key, moduleName, label, description, visible, group, value))
    End Sub

    Public Sub deleteGroup(ByVal group As String)
        Dim dao As New BaseDao
        dao.executeSP("SETUP_DELETE_GROUP", New Dictionary(Of String, Object) From {{"@GROUP_NAME", group}})
    End Sub

    Private Function setupParameters(ByVal key As String, ByVal moduleName As String, ByVal label As String, ByVal description As String, ByVal visible As Boolean, ByVal group As String, ByVal value As String) As Dictionary(Of String, Object)
        Return New Dictionary(Of String, Object) From {{"@NAME", key}, {"@MODULE", moduleName}, {"@LABEL", label}, {"@DESCRIPTION", description},
            {"@VISIBLE", If(visible, "1", "0")}, {"@GROUP_NAME", group}, {"@TEXT_VALUE", value}}
    End Function
End Class
