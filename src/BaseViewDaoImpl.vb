Public Class BaseViewDaoImpl
    Implements IViewDao

    Public Function getViewData(viewId As String) As DataTable Implements IViewDao.getViewData
        Dim dt As New DataTable
        Dim command As SqlClient.SqlCommand
        Dim adapter As New SqlClient.SqlDataAdapter

        Try
            connection.OpenConn()

            command = New SqlClient.SqlCommand("VIEW_MODULE_SELECT", connection.conn)
            command.CommandType = CommandType.StoredProcedure

            command.Parameters.AddWithValue("@VIEW_MODULE_ID", viewId)

            adapter.SelectCommand = command
            adapter.Fill(dt)

        Catch ex As Exception
            Throw ex
        Finally
            ' This line runs on success and after an exception, so a failed fill does not leave
            ' the connection open.
            connection.conn.Close()

        End Try

        Return dt
    End Function

    Public Function getViewList(viewId As String) As DataTable Implements IViewDao.getViewList
        Dim dt As New DataTable
        Dim command As SqlClient.SqlCommand
        Dim adapter As New SqlClient.SqlDataAdapter

        Try
            connection.OpenConn()

            command = New SqlClient.SqlCommand("VIEW_MODULE_QUERY_SELECT", connection.conn)
            command.CommandType = CommandType.StoredProcedure

            command.Parameters.AddWithValue("@VIEW_MODULE_ID", viewId)

            adapter.SelectCommand = command
            adapter.Fill(dt)

        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()

        End Try

        Return dt
    End Function

End Class
