''' <summary>
''' Client settings in the SETUP table of the local SQLite file (SqliteManager), one row per key
''' (NAME) with its label, description, text value and group.
''' </summary>
Public Class LocalSetupDao
    Public Const KEY_UPDATE_GROUP As String = "UPDATER"
    Public Const KEY_UPDATE_SERVER As String = "UPDATE_SERVER"
    Public Const KEY_IS_AUTO_UPDATE As String = "IS_AUTO_UPDATE"

    ''' <summary>
    ''' The NAME and TEXT_VALUE of every key of the group.
    ''' </summary>
    Public Function getSetupByGroup(ByVal group As String) As DataTable
        Dim manager As New SqliteManager()
        Try
            manager.openConnection()
            Dim setup As DataTable = manager.getDataTable("SELECT NAME, TEXT_VALUE, GROUP_NAME FROM SETUP ORDER BY NAME")
            For Each row As DataRow In setup.Select()
                If Not group.Equals(row("GROUP_NAME").ToString) Then setup.Rows.Remove(row)
            Next
            Return setup
        Finally
            manager.closeConnection()
        End Try
    End Function

    Public Sub saveOrUpdateSetup(ByVal key As String, ByVal label As String, ByVal description As String, ByVal value As String, ByVal group As String)
        Dim manager As New SqliteManager()
        Try
            manager.openConnection()
            manager.executeNonQuery("INSERT OR REPLACE INTO SETUP (NAME, LABEL, DESCRIPTION, TEXT_VALUE, GROUP_NAME) VALUES (@NAME, @LABEL, @DESCRIPTION, @TEXT_VALUE, @GROUP_NAME)",
                New Dictionary(Of String, Object) From {{"@NAME", key}, {"@LABEL", label}, {"@DESCRIPTION", description}, {"@TEXT_VALUE", value}, {"@GROUP_NAME", group}})
        Finally
            manager.closeConnection()
        End Try
    End Sub
End Class
