''' <summary>
''' Grants roles to access groups and lists or removes them. Single grants and role lookups go
''' through BaseDao procedures, while bulk granting and removal use the shared connection directly,
''' opening it and closing it in Finally.
''' </summary>
Public Class GroupDao
    Public Sub saveGroupRole(ByVal groupno As String, ByVal role As String)
        Dim baseDao As New BaseDao()
        Dim map = New Dictionary(Of String, Object)()
        map.Add("@ROLE_ID", role)
        map.Add("@GROUP_ACCESS_ID", groupno)
        map.Add("@USER", Globals.UserId)
        baseDao.executeSP("GROUP_ACCESS_ROLE_ADD", map)
    End Sub

    ''' <summary>
    ''' Only rows whose HAVE ACCESS value is true are inserted, one procedure call each on the open
    ''' connection with no transaction, so an exception midway keeps the grants already added. table
    ''' needs ID and HAVE ACCESS columns, and a DBNull in HAVE ACCESS fails the Boolean conversion.
    ''' </summary>
    Public Sub saveGroupRoles(ByVal groupno As String, table As DataTable)
        Try
            connection.OpenConn()
            For Each row As DataRow In table.Rows
                If (row("HAVE ACCESS")) Then
                    Dim sqlComm As New SqlClient.SqlCommand("GROUP_ACCESS_ROLE_ADD", connection.conn)
                    sqlComm.CommandType = CommandType.StoredProcedure
                    sqlComm.Parameters.AddWithValue("@ROLE_ID", row("ID"))
                    sqlComm.Parameters.AddWithValue("@GROUP_ACCESS_ID", groupno)
                    sqlComm.Parameters.AddWithValue("@USER", Globals.UserId)
                    sqlComm.ExecuteNonQuery()
                End If
            Next

        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
    End Sub

    Public Sub deleteGroupRoles(ByVal groupno As String)
        Try
            connection.OpenConn()
            Dim sqlComm As New SqlClient.SqlCommand("DELETE FROM GROUP_ACCESS_ROLE WHERE  GROUP_ACCESS_ID = @GROUP_ACCESS_ID", connection.conn)
            sqlComm.Parameters.AddWithValue("@GROUP_ACCESS_ID", If(groupno, ""))
            sqlComm.ExecuteNonQuery()
        Finally
            connection.conn.Close()
        End Try
    End Sub

    Public Function getRoles(ByVal groupno As String) As DataTable
        Dim baseDao As New BaseDao()
        Dim map = New Dictionary(Of String, Object)()
        map.Add("@GROUPNO", groupno)
        Return baseDao.querySP("GROUP_ROLE_SELECT", map)
    End Function
End Class
