' Maintains discount codes, each with a description, default rate and default amount, through one
' stored procedure per operation. Every method opens the shared connection, runs its procedure and
' closes the connection in Finally whether the call succeeds or throws, so no method holds the
' connection between calls. Save and update stamp the current user from Globals.
Option Strict On
Public Class DiscountDao

    ''' <summary>
    ''' Returns True only after the procedure completes; failures are rethrown, so False never
    ''' reaches the caller. Save and update send identical parameters and differ only in the
    ''' procedure name, so any difference in handling an existing code lies in the procedures
    ''' themselves.
    ''' </summary>
    Public Function saveDiscount(ByVal code As String, ByVal description As String, ByVal rate As Double, ByVal amount As Double) As Boolean
        Dim saved As Boolean = False
        Dim sqlCommand As SqlClient.SqlCommand
        Try
            connection.OpenConn()
            sqlCommand = New SqlClient.SqlCommand("DISCOUNT_SAVE", connection.conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@CODE", code)
            sqlCommand.Parameters.AddWithValue("@DESCRIPTION", description)
            sqlCommand.Parameters.AddWithValue("@DEFAULT_RATE", rate)
            sqlCommand.Parameters.AddWithValue("@DEFAULT_AMOUNT", amount)
            sqlCommand.Parameters.AddWithValue("@USER_ID", Globals.UserId)
            sqlCommand.ExecuteNonQuery()
            saved = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return saved
    End Function

    Public Function updateDiscount(ByVal code As String, ByVal description As String, ByVal rate As Double, ByVal amount As Double) As Boolean
        Dim saved As Boolean = False
        Dim sqlCommand As SqlClient.SqlCommand
        Try
            connection.OpenConn()
            sqlCommand = New SqlClient.SqlCommand("DISCOUNT_UPDATE", connection.conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@CODE", code)
            sqlCommand.Parameters.AddWithValue("@DESCRIPTION", description)
            sqlCommand.Parameters.AddWithValue("@DEFAULT_RATE", rate)
            sqlCommand.Parameters.AddWithValue("@DEFAULT_AMOUNT", amount)
            sqlCommand.Parameters.AddWithValue("@USER_ID", Globals.UserId)
            sqlCommand.ExecuteNonQuery()
            saved = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return saved
    End Function

    ''' <summary>
    ''' Returns whatever rows the lookup procedure yields for the code, possibly none; the adapter
    ''' is created up front and receives the command once it is built.
    ''' </summary>
    Public Function getDiscount(ByVal code As String) As DataTable
        Dim dt As New DataTable
        Dim sqlCommand As SqlClient.SqlCommand
        Dim adapter As New SqlClient.SqlDataAdapter()
        Try
            connection.OpenConn()
            sqlCommand = New SqlClient.SqlCommand("DISCOUNT_SELECT_BY_CODE", connection.conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@code", code)
            adapter.SelectCommand = sqlCommand
            adapter.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' As with saving, True means only that the procedure ran; whether any row matched the code is
    ''' not checked.
    ''' </summary>
    Public Function deleteDiscount(ByVal code As String) As Boolean
        Dim deleted As Boolean = False
        Dim sqlCommand As SqlClient.SqlCommand
        Try
            connection.OpenConn()
            sqlCommand = New SqlClient.SqlCommand("DISCOUNT_DELETE", connection.conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@CODE", code)
            sqlCommand.ExecuteNonQuery()
            deleted = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return deleted
    End Function

    ''' <summary>
    ''' The unfiltered counterpart of getDiscount, filling a table from the select-all procedure.
    ''' </summary>
    Public Function getAllDiscount() As DataTable
        Dim dt As New DataTable
        Dim sqlCommand As SqlClient.SqlCommand
        Dim adapter As New SqlClient.SqlDataAdapter()
        Try
            connection.OpenConn()
            sqlCommand = New SqlClient.SqlCommand("DISCOUNT_SELECT_ALL", connection.conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            adapter.SelectCommand = sqlCommand
            adapter.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function
End Class
