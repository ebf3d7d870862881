''' <summary>
''' Opens the shared connection itself instead of using BaseDao, closing it in Finally after each
''' call.
''' </summary>
Public Class CompanyDao
    Public Function getAllCompanyUser(id As String) As DataTable
        Dim dt As New DataTable
        Dim command As SqlClient.SqlCommand
        Dim adapter As New SqlClient.SqlDataAdapter

        Try
            connection.OpenConn()

            command = New SqlClient.SqlCommand("COMPANY_USER", connection.conn)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.AddWithValue("@USERID", id)

            adapter.SelectCommand = command
            adapter.Fill(dt)

        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on success and on failure, so the shared connection is closed when this returns
            ' and the next call must reopen it.
            connection.conn.Close()

        End Try

        Return dt
    End Function

    Public Function getAllCompany() As DataTable
        Dim dt As New DataTable
        Dim command As SqlClient.SqlCommand
        Dim adapter As New SqlClient.SqlDataAdapter

        Try
            connection.OpenConn()

            ' Same steps as getAllCompanyUser, but COMPANY_SELECT is called with no parameters.
            command = New SqlClient.SqlCommand("COMPANY_SELECT", connection.conn)
            command.CommandType = CommandType.StoredProcedure

            adapter.SelectCommand = command
            adapter.Fill(dt)

        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()

        End Try

        ' If the procedure returns no rows, dt comes back as an empty table rather than Nothing.
        Return dt

    End Function

End Class
