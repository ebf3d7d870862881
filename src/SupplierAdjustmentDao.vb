' Wraps the supplier-adjustment stored procedures. The save, post and delete methods either open
' the shared connection themselves or run on a connection and transaction the caller passes in, so
' several writes can commit or roll back together. Reopen and every read use the shared
' connection. Each method builds a StoredProcedure command, binds its arguments by name and runs
' it, and the Finally block closes the shared connection whenever the method opened it. Reads
' return a fresh DataTable, and the single-item delete hands a parameter dictionary to the
' inherited executeSP instead of building a command.
Imports System.Data.SqlClient
Public Class SupplierAdjustmentDao : Inherits BaseDao
    'add
    Public Function saveSupplierAdjustment(ByVal refNo As String, ByVal num As Integer, ByVal invdate As String, ByVal source As String, ByVal recId As String, _
                                          ByVal recDate As String, ByVal spcode As String, ByVal adjType As String, ByVal adjCode As String, _
                                          ByVal adjName As String, ByVal amount As Double, ByVal remarks As String, ByVal docNo As String, _
                                          ByVal docDate As String, ByVal forceInclude As Boolean, Optional ByVal sqlConnection As SqlConnection = Nothing, Optional ByVal sqltransaction As SqlTransaction = Nothing) As Boolean
        ' Writes one adjustment row through SUPPLIER_ADJUSTMENTS_ADD. When the caller has a
        ' transaction open, pass sqlConnection and sqltransaction together, because ADO.NET
        ' refuses to run a command without its transaction on a connection that has a pending
        ' local transaction.
        Dim cmd As SqlCommand
        ' logStatus becomes True only after ExecuteNonQuery succeeds, and every failure is
        ' rethrown, so the method returns True whenever it returns; callers detect failure by
        ' catching the exception.
        Dim logStatus As Boolean = False
        Try
            ' With no caller connection, this method owns the shared connection: it opens it here
            ' and the Finally block closes it. Otherwise the caller's connection stays open for
            ' later commands in the same transaction.
            If sqlConnection Is Nothing Then
                connection.OpenConn()
                cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_ADD", connection.conn)
            Else
                cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_ADD", sqlConnection, sqltransaction)
            End If
            cmd.CommandType = CommandType.StoredProcedure

            cmd.Parameters.AddWithValue("@REFERENCE_NO", refNo)
            cmd.Parameters.AddWithValue("@NUM", num)
            ' invdate and recDate are trimmed and then parsed by Convert.ToDateTime under the
            ' current culture. A null string raises NullReferenceException at Trim, and text that
            ' is not a date raises FormatException, both before the database is reached.
            cmd.Parameters.AddWithValue("@INVDATE", Convert.ToDateTime(invdate.Trim))
            cmd.Parameters.AddWithValue("@SOUCE", source)
            cmd.Parameters.AddWithValue("@RECORD_ID", recId)
            cmd.Parameters.AddWithValue("@RECORD_DATE", Convert.ToDateTime(recDate.Trim))
            cmd.Parameters.AddWithValue("@SPCODE", spcode)
            cmd.Parameters.AddWithValue("@ADJUSTMENT_TYPE", adjType)
            cmd.Parameters.AddWithValue("@ADJUSTMENT_CODE", adjCode)
            cmd.Parameters.AddWithValue("@ADJUSTMENT_NAME", adjName)
            ' AddWithValue infers the SQL type from the .NET value, so amount is sent as a
            ' floating-point number and forceInclude as a bit.
            cmd.Parameters.AddWithValue("@AMOUNT", amount)
            cmd.Parameters.AddWithValue("@REMARKS", remarks)
            cmd.Parameters.AddWithValue("@DOC_NUMBER", docNo)
            cmd.Parameters.AddWithValue("@FORCE_INCLUDE", forceInclude)
            ' The document date is optional. In VB, comparing a String to Nothing is also true for
            ' an empty string, and OrElse keeps Trim off a null. So null, empty or blank text all
            ' become DBNull, and any other text must parse as a date.
            If docDate = Nothing OrElse String.IsNullOrEmpty(docDate.Trim) Then
                cmd.Parameters.AddWithValue("@DOC_DATE", DBNull.Value)
            Else
                cmd.Parameters.AddWithValue("@DOC_DATE", Convert.ToDateTime(docDate))
            End If
            ' The user id is not an argument; the procedure receives whatever UserId holds at call
            ' time.
            cmd.Parameters.AddWithValue("@USER_ID", UserId)
            cmd.ExecuteNonQuery()
            logStatus = True
        Catch ex As Exception
            Throw ex
        Finally
            ' Closing only when no sqlConnection was supplied keeps ownership with the caller, who
            ' commits or rolls back and closes its own connection.
            If sqlConnection Is Nothing Then
                connection.conn.Close()
            End If
        End Try
        Return logStatus
    End Function
    ''' <summary>
    ''' Uses the same connection choice as the save, so a save and its post share one transaction
    ''' when both calls get the same connection and transaction.
    ''' </summary>
    Public Function postSupplierAdjustment(ByVal refNo As String, Optional ByVal sqlConnection As SqlConnection = Nothing, Optional ByVal sqltransaction As SqlTransaction = Nothing) As Boolean
        Dim cmd As SqlCommand
        Dim logStatus As Boolean = False
        Try

            If sqlConnection Is Nothing Then
                connection.OpenConn()
                cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_POST", connection.conn)
            Else
                cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_POST", sqlConnection, sqltransaction)
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@REFERENCE_NO", refNo)
            cmd.Parameters.AddWithValue("@USER_ID", UserId)
            cmd.ExecuteNonQuery()
            logStatus = True
        Catch ex As Exception
            Throw ex
        Finally
            If sqlConnection Is Nothing Then
                connection.conn.Close()
            End If
        End Try
        Return logStatus
    End Function
    ''' <summary>
    ''' Reopen always uses the shared connection, so it cannot be part of a caller's transaction.
    ''' </summary>
    Public Function reOpenSupplierAdjustment(ByVal refNo As String) As Boolean
        Dim cmd As SqlCommand
        Dim logStatus As Boolean = False
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_REOPEN", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@REFERENCE_NO", refNo)
            cmd.Parameters.AddWithValue("@USER_ID", UserId)
            cmd.ExecuteNonQuery()
            logStatus = True
        Catch ex As Exception
            Throw ex
        Finally
            ' This close is unconditional because reopen always opens the shared connection
            ' itself.
            connection.conn.Close()
        End Try
        Return logStatus
    End Function
    ''' <summary>
    ''' Only the reference number is sent; unlike reopen, no user id goes with it. Like the save, it
    ''' can join a caller's connection and transaction.
    ''' </summary>
    Public Function deleteSupplierAdjustment(ByVal refNo As String, Optional ByVal sqlConnection As SqlConnection = Nothing, Optional ByVal sqltransaction As SqlTransaction = Nothing) As Boolean
        Dim cmd As SqlCommand
        Dim logStatus As Boolean = False
        Try
            If sqlConnection Is Nothing Then
                connection.OpenConn()
                cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_DELETE", connection.conn)
            Else
                cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_DELETE", sqlConnection, sqltransaction)
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@REFERENCE_NO", refNo)
            ' The affected-row count from ExecuteNonQuery is discarded, so a reference number that
            ' matches nothing still returns True unless the procedure raises an error.
            cmd.ExecuteNonQuery()
            logStatus = True
        Catch ex As Exception
            Throw ex
        Finally
            If sqlConnection Is Nothing Then
                connection.conn.Close()
            End If
        End Try
        Return logStatus
    End Function
    ''' <summary>
    ''' Sends no filter. An empty result gives an empty DataTable rather than Nothing, because dt is
    ''' created before the Try.
    ''' </summary>
    Public Function getARSummary() As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_AR", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            da.SelectCommand = cmd
            ' Fill leaves a connection in the state it found it. The connection is already open
            ' here, so the close in Finally is what releases it.
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function
    Public Function getARDetails(ByVal spcode As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_AR_DETAILS", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@SPCODE", spcode)
            da.SelectCommand = cmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function
    Public Function getAdjustmentItems(ByVal refNo As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_ENTRY_ITEM", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@REFERENCE_NO", refNo)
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
    ''' The header and getAdjustmentItems take the same reference number but run as separate calls,
    ''' each opening and closing the connection, so together they are not one transactional read.
    ''' </summary>
    Public Function getAdjustmentHeader(ByVal refNo As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_ENTRY_HEADER", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@REFERENCE_NO", refNo)
            da.SelectCommand = cmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function
    Public Function getAdjustmentList(ByVal posted As Boolean) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_ENTRY_LIST", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@POSTED", posted)
            da.SelectCommand = cmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function
    Public Function getAPSummary() As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_AP", connection.conn)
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
    ''' Both arguments are Strings, so swapping company and spcode still compiles; pass company
    ''' first. getARDetails, by contrast, takes only the supplier code.
    ''' </summary>
    Public Function getAPDetails(ByVal company As String, ByVal spcode As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("SUPPLIER_ADJUSTMENTS_AP_DETAILS", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@COMPANY", company)
            cmd.Parameters.AddWithValue("@SPCODE", spcode)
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
    ''' Delegates to the inherited executeSP with a name-to-value dictionary, so connection handling
    ''' and errors follow that helper. No status is returned.
    ''' </summary>
    Public Sub deleteSupplierAdjustmentItem(ByVal itemId As String)
        Dim params As New Dictionary(Of String, Object)
        params.Add("@RECORD_ID", itemId)
        executeSP("SUPPLIER_ADJUSTMENTS_DELETE_ITEM", params)
    End Sub
End Class
