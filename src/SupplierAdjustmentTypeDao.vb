' Maintains the adjustment-type lookup through stored procedures. Add, update and delete each act
' on one type keyed by its code, and the three reads return one type, all types, or the category
' list as DataTables. Every method opens the shared connection, runs one procedure and closes the
' connection in Finally. No method can join a caller's transaction, so each call stands alone.
Imports System.Data.SqlClient
Public Class SupplierAdjustmentTypeDao
    ''' <summary>
    ''' For a StoredProcedure command, SqlClient binds parameters by name, so the order in which
    ''' code, description, user id and category are added need not match the procedure's
    ''' declaration.
    ''' </summary>
    Public Function saveAdjustmentType(ByVal code As String, ByVal description As String, ByVal category As String) As Boolean
        Dim cmd As SqlCommand
        Dim logStatus As Boolean = False
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_TYPE_ADD", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@CODE", code)
            cmd.Parameters.AddWithValue("@DESCRIPTION", description)
            cmd.Parameters.AddWithValue("@USER_ID", UserId)
            cmd.Parameters.AddWithValue("@CATEGORY", category)
            cmd.ExecuteNonQuery()
            ' Any failure is rethrown, so this line is the only path to the Return, and the method
            ' returns True whenever it returns.
            logStatus = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return logStatus
    End Function
    ''' <summary>
    ''' Sends the same four values as the add, with the code as the only key. A single call cannot
    ''' pass both an old and a new code.
    ''' </summary>
    Public Function updateAdjustmentType(ByVal code As String, ByVal description As String, ByVal category As String) As Boolean
        Dim cmd As SqlCommand
        Dim logStatus As Boolean = False
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_TYPE_UPDATE", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@CODE", code)
            cmd.Parameters.AddWithValue("@DESCRIPTION", description)
            cmd.Parameters.AddWithValue("@USER_ID", UserId)
            cmd.Parameters.AddWithValue("@CATEGORY", category)
            cmd.ExecuteNonQuery()
            logStatus = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return logStatus
    End Function
    ''' <summary>
    ''' Sends only the code, with no user id, unlike the add and the update.
    ''' </summary>
    Public Function deleteAdjustmentType(ByVal code As String) As Boolean
        Dim cmd As SqlCommand
        Dim logStatus As Boolean = False
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_TYPE_DELETE", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@CODE", code)
            cmd.ExecuteNonQuery()
            logStatus = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return logStatus
    End Function
    ''' <summary>
    ''' If the procedure returns no rows, the DataTable is empty rather than Nothing, so check
    ''' Rows.Count before reading a row.
    ''' </summary>
    Public Function getAdjustmentType(ByVal code As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_TYPE_SELECT", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@CODE", code)
            da.SelectCommand = cmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function
    Public Function getAdjustmentTypeAll() As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_TYPE_LIST", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            da.SelectCommand = cmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Takes no parameters. Like the other reads, it returns a new DataTable filled by one
    ''' procedure call and closes the connection even if the fill fails.
    ''' </summary>
    Public Function getTypeCategories() As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_TYPE_CATEGORY_LIST", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            da.SelectCommand = cmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function
End Class
