''' <summary>
''' Wraps ADO.NET calls on connection.conn for stored-procedure queries and executions, and for raw
''' SQL queries and statements. Every method opens the connection first and closes it in Finally, so
''' the connection is closed between calls and also after a failure. The query methods fill a new
''' DataTable through a SqlDataAdapter. The execute methods run ExecuteNonQuery instead.
''' </summary>
Public Class BaseDao

    ''' <summary>
    ''' Overload for procedures that take no arguments; the empty dictionary means the parameter
    ''' loop is skipped.
    ''' </summary>
    Public Function querySP(ByVal sp As String) As DataTable
        Return querySP(sp, New Dictionary(Of String, Object))

    End Function

    Public Function querySP(ByVal sp As String, ByVal params As Dictionary(Of String, Object)) As DataTable
        Dim dt As New DataTable
        Dim command As SqlClient.SqlCommand
        Dim adapter As New SqlClient.SqlDataAdapter

        Try
            connection.OpenConn()

            command = New SqlClient.SqlCommand(sp, connection.conn)
            command.CommandType = CommandType.StoredProcedure

            If params.Count > 0 Then
                For Each key As String In params.Keys
                    ' Each value is converted to String before it is bound, so an Integer such as
                    ' 3 is sent as the text "3".
                    Dim val As String = params(key)

                    command.Parameters.AddWithValue(key, val)
                Next

            End If

            adapter.SelectCommand = command
            adapter.Fill(dt)

        Catch ex As Exception
            Throw ex

        Finally
            connection.conn.Close()

        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Runs the statement text exactly as given and binds no parameters, so any values embedded in
    ''' it must already be escaped by the caller.
    ''' </summary>
    Public Sub executeRawSql(ByVal sql)

        Try
            connection.OpenConn()
            Dim command As New SqlClient.SqlCommand(sql, connection.conn)

            command.ExecuteNonQuery()

        Catch ex As Exception
            Throw ex

        Finally
            connection.conn.Close()

        End Try

    End Sub

    Public Function queryRawSql(ByVal sql As String) As DataTable
        Dim dt As New DataTable
        Dim command As SqlClient.SqlCommand
        Dim adapter As New SqlClient.SqlDataAdapter

        Try
            connection.OpenConn()

            command = New SqlClient.SqlCommand(sql, connection.conn)

            adapter.SelectCommand = command
            adapter.Fill(dt)


        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()

        End Try

        Return dt

    End Function

    Public Function executeSP(ByVal sp As String, ByVal params As Dictionary(Of String, Object)) As DataTable
        Dim dt As New DataTable
        Dim command As SqlClient.SqlCommand
        Dim adapter As New SqlClient.SqlDataAdapter

        Try
            connection.OpenConn()

            command = New SqlClient.SqlCommand(sp, connection.conn)
            command.CommandType = CommandType.StoredProcedure


            If params.Count > 0 Then
                For Each key As String In params.Keys
                    Dim val As String = params(key)

                    command.Parameters.AddWithValue(key, val)
                Next

            End If

            ' Only ExecuteNonQuery runs here, so no result set is read into dt and the returned
            ' table has no rows.
            command.ExecuteNonQuery()

        Catch ex As Exception
            Throw ex

        Finally
            connection.conn.Close()

        End Try

        Return dt
    End Function

End Class
