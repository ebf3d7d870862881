''' <summary>
''' Manages voucher cancel reasons through five stored procedures: lookup by code, list all, add,
''' update and delete. Each method calls connection.OpenConn, runs its procedure on connection.conn
''' and closes that connection in Finally, so the methods can be called in any order without leaving
''' it open. Reads return a filled DataTable. Writes return True once ExecuteNonQuery finishes and
''' otherwise rethrow, so callers never see False. Add and update send Globals.UserId as the acting
''' user, while delete sends only the code.
''' </summary>
Public Class VoucherCancelReasonDao
    Public Function getCancelReason(ByVal code As String) As DataTable
        Dim dt As DataTable = New DataTable
        Dim adapter As New SqlClient.SqlDataAdapter()
        Dim command As SqlClient.SqlCommand
        Try
            connection.OpenConn()
            command = New SqlClient.SqlCommand("VOUCHER_CANCEL_REASON_SELECT", connection.conn)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.AddWithValue("@code", code)
            adapter.SelectCommand = command
            ' Fill keeps the already-open connection open; if the procedure returns no rows, the
            ' table is empty rather than Nothing.
            adapter.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function

    Public Function saveCancelReason(ByVal code As String, ByVal description As String) As Boolean
        Dim result As Boolean = False
        Try
            connection.OpenConn()
            Dim Command As SqlClient.SqlCommand = New SqlClient.SqlCommand("VOUCHER_CANCEL_REASON_ADD", connection.conn)
            Command.CommandType = CommandType.StoredProcedure
            Command.Parameters.AddWithValue("@CODE", code)
            Command.Parameters.AddWithValue("@DESCRIPTION", description)
            Command.Parameters.AddWithValue("@USERID", Globals.UserId)
            ' The affected-row count is discarded, so a call that inserts nothing still reports
            ' True.
            Command.ExecuteNonQuery()
            result = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return result
    End Function

    Public Function updateCancelReason(ByVal code As String, ByVal description As String) As Boolean
        Dim result As Boolean = False
        Try
            connection.OpenConn()
            Dim Command As SqlClient.SqlCommand = New SqlClient.SqlCommand("VOUCHER_CANCEL_REASON_UPDATE", connection.conn)
            Command.CommandType = CommandType.StoredProcedure
            Command.Parameters.AddWithValue("@CODE", code)
            Command.Parameters.AddWithValue("@DESCRIPTION", description)
            Command.Parameters.AddWithValue("@USERID", Globals.UserId)
            ' As with add, an update that changes no rows still returns True, because only an
            ' exception stops result from being set.
            Command.ExecuteNonQuery()
            result = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return result
    End Function

    Public Function deleteCancelReason(ByVal code As String) As Boolean
        Dim result As Boolean = False
        Try
            connection.OpenConn()
            Dim Command As SqlClient.SqlCommand = New SqlClient.SqlCommand("VOUCHER_CANCEL_REASON_DELETE", connection.conn)
            Command.CommandType = CommandType.StoredProcedure
            Command.Parameters.AddWithValue("@CODE", code)
            Command.ExecuteNonQuery()
            result = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return result
    End Function

    Public Function getAllCancelReason() As DataTable
        Dim dt As DataTable = New DataTable
        Dim adapter As New SqlClient.SqlDataAdapter()
        Dim command As SqlClient.SqlCommand
        Try
            connection.OpenConn()
            command = New SqlClient.SqlCommand("VOUCHER_CANCEL_REASON_LIST", connection.conn)
            command.CommandType = CommandType.StoredProcedure
            adapter.SelectCommand = command
            ' No parameters are sent, so the procedure's whole result set fills the table.
            adapter.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function
End Class
