''' <summary>
''' Answers data and permission questions about users by calling stored procedures. Most methods
''' call connection.OpenConn, run a procedure on connection.conn and close connection.conn in
''' Finally, so the shared connection is closed whether the call succeeds or throws. The two list
''' methods fill a new DataTable with the result set for the type or user id they are given. The
''' permission checks act for Globals.UserId. The older checks read a scalar count from their own
''' procedure, while hasRole and the wrappers after it pass a role code to USER_HAS_ROLE through
''' BaseDao.querySP and only test for a returned row.
''' </summary>
Public Class UserDao

    Public Function getUsersByType(ByVal type As String) As DataTable
        Dim dt As DataTable = New DataTable
        Dim adapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
        Dim command As SqlClient.SqlCommand
        Try
            connection.OpenConn()
            ' Parameters are added before CommandType is set; the order does not matter as long as
            ' both are set before Fill runs.
            command = New SqlClient.SqlCommand("USER_LIST_BY_TYPE", connection.conn)
            command.Parameters.AddWithValue("@TYPE", type)
            command.CommandType = CommandType.StoredProcedure
            adapter.SelectCommand = command
            ' Fill leaves the connection in the state it found it, so the already-open connection
            ' stays open until Finally closes it; a procedure returning no rows gives an empty
            ' table rather than Nothing.
            adapter.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs even when OpenConn or Fill throws, so the next DAO call does not find the
            ' shared connection left open.
            connection.conn.Close()
        End Try
        Return dt
    End Function

    Public Function getUserMenus(ByVal userId As String) As DataTable
        Dim dt As DataTable = New DataTable
        Dim adapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
        Dim command As SqlClient.SqlCommand
        Try
            connection.OpenConn()
            command = New SqlClient.SqlCommand("USER_MENU", connection.conn)
            command.Parameters.AddWithValue("@USERID", userId)
            command.CommandType = CommandType.StoredProcedure
            adapter.SelectCommand = command
            adapter.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function

    Public Function canBlockCustomer() As Boolean
        ' Only set after the scalar is read, so a failed query rethrows instead of returning a
        ' default False.
        Dim returnValue As Boolean
        Try
            connection.OpenConn()
            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand("USER_CAN_BLOCK_CUSTOMER", connection.conn)
            command.Parameters.AddWithValue("@USERID", Globals.UserId)
            command.CommandType = CommandType.StoredProcedure
            ' ExecuteScalar returns the first column of the first row as Object, and it is
            ' converted implicitly to Integer here; a Nothing result, which means no rows,
            ' converts to 0.
            Dim value As Integer = command.ExecuteScalar()
            ' Any positive value grants the permission: 2 gives True, while 0 or a negative value
            ' gives False.
            returnValue = value > 0
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return returnValue
    End Function

    Public Function canUnBlockCustomer() As Boolean
        Dim returnValue As Boolean
        Try
            connection.OpenConn()
            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand("USER_CAN_UNBLOCK_CUSTOMER", connection.conn)
            command.Parameters.AddWithValue("@USERID", Globals.UserId)
            command.CommandType = CommandType.StoredProcedure
            ' Same scalar rule as the block check: a count above zero means the current user may
            ' unblock.
            Dim value As Integer = command.ExecuteScalar()
            returnValue = value > 0
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return returnValue
    End Function

    Public Function canApproveOrder() As Boolean
        Dim returnValue As Boolean
        Try
            connection.OpenConn()
            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand("USER_CAN_APPROVE", connection.conn)
            command.Parameters.AddWithValue("@USERID", Globals.UserId)
            command.CommandType = CommandType.StoredProcedure
            Dim value As Integer = command.ExecuteScalar()
            returnValue = value > 0
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return returnValue
    End Function

    Public Function canDisApproveOrder() As Boolean
        Dim returnValue As Boolean
        Try
            connection.OpenConn()
            ' The approve and disapprove checks use separate procedures, so a user can hold one
            ' permission without the other.
            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand("USER_CAN_DISAPPROVE", connection.conn)
            command.Parameters.AddWithValue("@USERID", Globals.UserId)
            command.CommandType = CommandType.StoredProcedure
            Dim value As Integer = command.ExecuteScalar()
            returnValue = value > 0
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return returnValue
    End Function

    Public Function canReopenInvoice() As Boolean
        Dim returnValue As Boolean
        Try
            connection.OpenConn()
            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand("USER_CAN_REOPEN_INVOICE", connection.conn)
            command.Parameters.AddWithValue("@USERID", Globals.UserId)
            command.CommandType = CommandType.StoredProcedure
            Dim value As Integer = command.ExecuteScalar()
            returnValue = value > 0
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return returnValue
    End Function

    ''' <summary>
    ''' Returns True when USER_HAS_ROLE yields at least one row for the current user and role code,
    ''' whatever that row contains; a role the user lacks gives an empty table and False. This
    ''' method does not touch connection itself, so opening and closing are left to querySP.
    ''' </summary>
    Public Function hasRole(ByVal role As String) As Boolean
        Dim dao As New BaseDao
        Dim params As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        ' This procedure takes the user as @USER, not @USERID as the others do, so the key must
        ' match its own parameter name.
        params.Add("@USER", Globals.UserId)
        params.Add("@ROLE_ID", role)
        Dim dt As DataTable = dao.querySP("USER_HAS_ROLE", params)
        Return dt.Rows.Count > 0
    End Function

    Public Function canAdjustInvoice() As Boolean
        ' Each wrapper from here down maps one action to a fixed role code for hasRole, so adding
        ' a permission means adding a wrapper with its code.
        Return hasRole("INVT_ADJUST")
    End Function

    Public Function canDisbursementRelease() As Boolean
        Return hasRole("DISB_RELEASED")
    End Function

    Public Function canDisbursementReopen() As Boolean
        Return hasRole("DISB_REOPEN")
    End Function

    Public Function canDisbursementCancel() As Boolean
        Return hasRole("DISB_CANCEL")
    End Function

    Public Function canDisbursementUpdateAfter() As Boolean
        Return hasRole("DISB_UPDATE_AFT")
    End Function

    Public Function canDeleteAdjustmentAfter() As Boolean
        Return hasRole("TRADE_DELETE_ADJ")
    End Function

    Public Function canPostRemittance() As Boolean
        Return hasRole("RR_POST")
    End Function

    Public Function canReopenRemittance() As Boolean
        Return hasRole("RR_REOPEN")
    End Function

    Public Function canDeleteRemittance() As Boolean
        Return hasRole("RR_DELETE")
    End Function

    Public Function canUpdateRemittanceOnDifferentDate() As Boolean
        Return hasRole("RR_DATE_UPDATE")
    End Function

    Public Function canRePrintRRReports() As Boolean
        Return hasRole("RR_REPRINT")
    End Function


End Class
