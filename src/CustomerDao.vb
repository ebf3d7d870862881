''' <summary>
''' Reads and updates customer records, credit data and blocking state. Some members call stored
''' procedures directly on connection.conn, opening it first and closing it in Finally. Others build
''' SQL text and hand it to a new BaseDao, doubling any single quotes in the code. The search uses a
''' private parameterized helper. The Boolean checks reuse getCustomer, read one column of the first
''' row and return False when no customer matches.
''' </summary>
Public Class CustomerDao
    ''' <summary>
    ''' Holds the column list together with the FROM clause, so prefixing "SELECT " or "SELECT TOP 0
    ''' " gives a complete query, and a WHERE clause can be appended after it.
    ''' </summary>
    Dim searchColumns As String = "CUSTCODE, CUSTNAME AS [CUSTOMER NAME],AREACODE , CITY, PROVINCE, CHNCODE AS CHANNEL " +
            "from CUSTOMER_FLAT "

    Public Function getCreditLimitData(customerCode As String) As DataTable

        Dim dt As New DataTable
        Dim command As SqlClient.SqlCommand
        Dim adapter As New SqlClient.SqlDataAdapter

        Try
            connection.OpenConn()

            command = New SqlClient.SqlCommand("CUSTOMER_CREDIT_LIMIT", connection.conn)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.AddWithValue("@CUSTCODE", customerCode)

            adapter.SelectCommand = command
            adapter.Fill(dt)

        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()

        End Try

        Return dt
    End Function

    Public Function getCredit(customerCode As String) As Double
        Dim credit As Object = 0

        Dim cusDt As DataTable = getCreditLimitData(customerCode)

        ' When there are no rows, credit keeps its initial 0, so an unknown customer reads as zero
        ' credit; otherwise the first row's CREDIT value is returned as a Double.
        If cusDt.Rows.Count <= 0 Then
        Else
            credit = cusDt.Rows(0)("CREDIT")
        End If

        Return credit

    End Function

    ''' <summary>
    ''' Sends the code, the note and Globals.UserId to CUSTOMER_BLOCK_CUSTOMER; unBlockCustomer
    ''' below sends the same values except the note.
    ''' </summary>
    Public Sub blockCustomer(custCode As String, note As String)
        Try
            connection.OpenConn()

            Dim command As New SqlClient.SqlCommand("CUSTOMER_BLOCK_CUSTOMER", connection.conn)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.AddWithValue("@CUSTCODE", custCode)
            command.Parameters.AddWithValue("@NOTE", note)
            command.Parameters.AddWithValue("@USERID", Globals.UserId)

            command.ExecuteNonQuery()

        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()

        End Try

    End Sub


    Public Sub unBlockCustomer(custCode As String)

        Try
            connection.OpenConn()

            Dim command As New SqlClient.SqlCommand("CUSTOMER_UNBLOCK_CUSTOMER", connection.conn)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.AddWithValue("@CUSTCODE", custCode)
            command.Parameters.AddWithValue("@USERID", Globals.UserId)

            command.ExecuteNonQuery()

        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()

        End Try

    End Sub


    Public Function getCustomer(code As String) As DataTable
        Dim dt As New DataTable
        Dim command As SqlClient.SqlCommand
        Dim adapter As New SqlClient.SqlDataAdapter

        Try
            connection.OpenConn()

            command = New SqlClient.SqlCommand("CUSTOMER_SELECT", connection.conn)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.AddWithValue("@CUSTCODE", code)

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
    ''' Converts the BLOCK value of the first CUSTOMER_SELECT row to Boolean.
    ''' </summary>
    Public Function customerIsBlock(code As String) As Boolean
        Dim ret As Boolean = False

        Dim dt As DataTable = getCustomer(code)

        If dt.Rows.Count > 0 Then
            ret = dt.Rows(0)("BLOCK")
        End If

        Return ret

    End Function

    Public Function getUnpaidInvoiceCount(code As String) As Integer
        Dim ret As Integer


        Dim dt As New DataTable
        Dim command As SqlClient.SqlCommand

        Try
            connection.OpenConn()

            command = New SqlClient.SqlCommand("CUSTOMER_UNPAID_INVOICE_COUNT", connection.conn)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.AddWithValue("@CUSTCODE", code)

            ' ExecuteScalar returns the first column of the first row, and that value is converted
            ' to Integer on assignment.
            ret = command.ExecuteScalar

        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()

        End Try

        Return ret

    End Function

    Public Function getBlockedCustomerList() As DataTable

        Dim dt As New DataTable
        Dim command As SqlClient.SqlCommand
        Dim adapter As New SqlClient.SqlDataAdapter

        Try
            connection.OpenConn()

            command = New SqlClient.SqlCommand("RPT_BLOCK_CUSTOMERS", connection.conn)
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

    ''' <summary>
    ''' Removes every CUSTOMER row with this code. A quote in the code is doubled, so AB'C becomes
    ''' 'AB''C' in the SQL literal.
    ''' </summary>
    Public Sub delete(code As String)
        Dim dao As New BaseDao
        dao.executeRawSql("Delete from customer where custcode = '" & Replace(code, "'", "''") & "'")
    End Sub

    Public Function searchCustomer(param As String, all As Boolean) As DataTable

        Try
            ' Empty or Nothing search text goes to searchCustomerNone even when all is True, so
            ' the caller gets the columns with no rows.
            If String.IsNullOrEmpty(param) Then
                Return searchCustomerNone()
            End If

            Dim sqlWhere As String
            Dim parameters As New Dictionary(Of String, Object)

            ' When all is True there is no filter and every CUSTOMER_FLAT row is returned; param
            ' then matters only for the emptiness check above.
            If all Then
                sqlWhere = ""
            Else
                sqlWhere = " WHERE (CUSTCODE LIKE @SEARCH " +
                    "OR CUSTNAME LIKE @SEARCH  " +
                    "OR CITY LIKE @SEARCH " +
                    "OR PROVINCE LIKE @SEARCH)"
                ' The text is wrapped in %, so searching abc matches a row where any of the four
                ' columns contains abc anywhere.
                parameters.Add("@SEARCH", "%" & param & "%")
            End If

            Return queryWithParameters("SELECT " & searchColumns & sqlWhere, parameters)

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Public Function searchCustomerNone() As DataTable

        Try
            Dim dao As New BaseDao

            ' TOP 0 returns no rows but still gives the DataTable the same columns as a real
            ' search.
            Return dao.queryRawSql("SELECT TOP 0 " & searchColumns)

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Public Function customerIsDeclared(code As String) As Boolean

        Dim declared As Boolean = False

        Try

            Dim dao As New BaseDao
            Dim dt As DataTable = dao.queryRawSql("SELECT * FROM CUSTOMER WHERE CUSTCODE = '" & Replace(code, "'", "''") & "'")

            If dt.Rows.Count > 0 Then
                ' A NULL DECLARED_ACCOUNT is detected by comparing its text with DBNull's text and
                ' leaves declared False; any other value is converted to Boolean. A missing
                ' customer also gives False.
                If dt.Rows(0)("DECLARED_ACCOUNT").ToString = DBNull.Value.ToString Then
                Else
                    declared = dt.Rows(0)("DECLARED_ACCOUNT")
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return declared

    End Function


    Public Sub changeUnBlockStatus(code As String, unBlock As Boolean)
        Try
            Dim dao As New BaseDao

            ' IIf picks 1 or 0, and that number is concatenated into the UPDATE as a numeric
            ' literal.
            Dim status As Object = IIf(unBlock, 1, 0)

            dao.executeRawSql("UPDATE CUSTOMER SET FORCE_UN_BLOCK = " & status & " WHERE CUSTCODE = '" & Replace(code, "'", "''") & "'")

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function customerIsForceUnBlock(code As String) As Boolean

        Dim forceUnBlock As Boolean = False

        Dim dt As DataTable = getCustomer(code)

        If dt.Rows.Count > 0 Then
            ' Uses the same lookup as customerIsBlock but reads FORCE_UN_BLOCK, the column that
            ' changeUnBlockStatus writes.
            forceUnBlock = dt.Rows(0)("FORCE_UN_BLOCK")
        End If

        Return forceUnBlock

    End Function


    Public Function updatePerDayBlocking(code As String, unblock As Boolean, unblockDate As DateTime) As Boolean
        Dim ret As Boolean = False

        Try

            Dim dao As New BaseDao

            Dim unblockInt As Object = IIf(unblock, 1, 0)
            ' The yyyy-MM-dd text drops the time of day, so only the day is stored.
            ' customerIsUnBlockToday compares only the date part of this value.
            Dim unblockDateFormated As String = unblockDate.ToString("yyyy-MM-dd")

            dao.executeRawSql("UPDATE CUSTOMER SET UNBLOCK_DAY = " & unblockInt & ", UNBLOCK_DAY_VALUE = '" & unblockDateFormated & "' WHERE CUSTCODE = '" & Replace(code, "'", "''") & "'")
            ' Reached only when executeRawSql did not throw, so the method either returns True or
            ' raises an exception.
            ret = True

        Catch ex As Exception
            Throw ex
        End Try

        Return ret

    End Function


    Public Function customerIsUnBlockToday(code As String) As Boolean
        Dim unblockToday As Boolean = False

        Dim serverDao As New UtilDao
        ' Takes the reference date from UtilDao.getServerDate rather than from the local clock.
        Dim serverDate As DateTime = serverDao.getServerDate

        Dim dt As DataTable = getCustomer(code)

        If dt.Rows.Count > 0 Then
            ' UNBLOCK_DAY acts as a flag. When it is set, only the date parts are compared, so a
            ' stored 00:00 and a server time of 15:30 on the same day count as today.
            If dt.Rows(0)("UNBLOCK_DAY") Then

                Dim unblockDate As DateTime = dt.Rows(0)("UNBLOCK_DAY_VALUE")
                unblockToday = (serverDate.Date = unblockDate.Date)

            End If
        End If


        Return unblockToday

    End Function

    ''' <summary>
    ''' Binds each dictionary value as it is, unlike querySP, which converts values to String; the
    ''' text also runs as plain SQL, not as a stored procedure.
    ''' </summary>
    Private Function queryWithParameters(ByVal sql As String, ByVal params As Dictionary(Of String, Object)) As DataTable
        Dim dt As New DataTable
        Dim adapter As New SqlClient.SqlDataAdapter

        Try
            connection.OpenConn()

            Dim command As New SqlClient.SqlCommand(sql, connection.conn)

            For Each key As String In params.Keys
                command.Parameters.AddWithValue(key, params(key))
            Next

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
