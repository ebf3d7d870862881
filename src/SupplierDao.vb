Imports System.Data.SqlClient
''' <summary>
''' Read-only supplier lookups. Each call opens the shared connection and closes it in Finally.
''' </summary>
Public Class SupplierDao
    ''' <summary>
    ''' Runs the SUPPLIER_SELECT stored procedure for one supplier code. dt is created before the
    ''' Try, so a code with no match returns an empty table, not Nothing.
    ''' </summary>
    Public Function getSupplier(ByVal code As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_SELECT", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' The code goes in as the @SPCODE parameter value, not as part of the SQL text.
            cmd.Parameters.AddWithValue("@SPCODE", code)
            da.SelectCommand = cmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        ' Reached only when no exception was thrown; if a step fails, the caller gets the
        ' exception instead.
        Return dt
    End Function
    ''' <summary>
    ''' Same steps as getSupplier, but calls SUPPLIER_SELECT_ALL with no parameters.
    ''' </summary>
    Public Function getSupplierList() As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_SELECT_ALL", connection.conn)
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
