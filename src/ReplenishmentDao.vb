' Wraps the stored procedures behind replenishment planning: reading items and per-product buffer
' figures for a code, saving a header and then its item rows, and listing, updating or deleting
' saved ones. Every method opens the shared connection conn through OpenConn, runs one command,
' and closes conn in its Finally block. Because of that, calls on this connection must run one at
' a time and never nest. Failures are rethrown to the caller after the connection is closed.
' Buffer lookups return dictionaries keyed by product code, and other reads return DataTables
' filled by a SqlDataAdapter.
Imports System.Data.SqlClient

Public Class ReplenishmentDao
    ''' <summary>
    ''' Returns the rows of REPLENISHMENT_ITEM_SELECT for one code as a DataTable. If the procedure
    ''' yields no rows, the caller gets an empty table rather than Nothing.
    ''' </summary>
    Public Function getReplenishmentItems(ByVal spcode As String) As DataTable
        Dim dt As DataTable = New DataTable()
        Dim sqlCommand As SqlCommand
        Dim da As SqlDataAdapter = New SqlDataAdapter
        Try
            OpenConn()
            sqlCommand = New SqlCommand("REPLENISHMENT_ITEM_SELECT", conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@SPCODE", spcode)
            da.SelectCommand = sqlCommand
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Maps each product code to its BUFFER_CASE value. Both columns are read as Object and
    ''' converted implicitly to String and Double on Add, so a null BUFFER_CASE fails that
    ''' conversion and the exception is rethrown.
    ''' </summary>
    Public Function getBuffereByProductBuffer(ByVal spcode As String) As Dictionary(Of String, Double)
        Dim buffers As Dictionary(Of String, Double) = New Dictionary(Of String, Double)
        Try
            OpenConn()
            Dim sqlCommand = New SqlCommand("REPLENISHMENT_BUFFER_PRODUCT_BUFFER", conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@spcode", spcode)
            Dim sdr As SqlDataReader = sqlCommand.ExecuteReader
            ' HasRows only guards the loop; with no rows the empty dictionary is returned.
            If sdr.HasRows Then
                While sdr.Read
                    ' Dictionary.Add throws on a repeated key, so the procedure must return each
                    ' code at most once or the whole lookup fails.
                    buffers.Add(sdr.Item("code"), sdr.Item("BUFFER_CASE"))
                End While
            End If
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return buffers
    End Function

    ''' <summary>
    ''' Same mapping as getBuffereByProductBuffer, but over a date range, and each product's value
    ''' is its BUFFER_CASE plus its STOCK TRANSFER column; for example, 12 and 3 give 15.
    ''' </summary>
    Public Function getBuffereByProductOfftake(ByVal spcode As String, ByVal dateFrom As Date, ByVal dateto As Date) As Dictionary(Of String, Double)
        Dim buffers As Dictionary(Of String, Double) = New Dictionary(Of String, Double)
        Try
            OpenConn()
            Dim sqlCommand = New SqlCommand("REPLENISHMENT_BUFFER_PRODUCT_OFFTAKE", conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@spcode", spcode)
            ' Dates are sent as date values, so the current culture does not change how the
            ' server reads them.
            sqlCommand.Parameters.AddWithValue("@date1", dateFrom.Date)
            ' .Date drops the time of day, so an end bound of 17:30 is sent as midnight of that
            ' day; whether that whole day is counted is left to the procedure.
            sqlCommand.Parameters.AddWithValue("@date2", dateto.Date)
            Dim sdr As SqlDataReader = sqlCommand.ExecuteReader
            If sdr.HasRows Then
                While sdr.Read
                    ' The two columns are summed late-bound as Object values, so the result is a
                    ' numeric sum only when both hold numbers. The name with a space must match
                    ' the procedure's output exactly.
                    buffers.Add(sdr.Item("code"), sdr.Item("BUFFER_CASE") + sdr.Item("STOCK TRANSFER"))
                End While
            End If
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return buffers
    End Function

    ''' <summary>
    ''' Calls the same procedure as getBuffereByProductOfftake but ignores STOCK TRANSFER and
    ''' divides BUFFER_CASE by week; for example, 20 over a week value of 4 gives 5.
    ''' </summary>
    Public Function getBuffereByProductOfftakeWeek(ByVal spcode As String, ByVal dateFrom As Date, ByVal dateto As Date, ByVal week As Integer) As Dictionary(Of String, Double)
        Dim buffers As Dictionary(Of String, Double) = New Dictionary(Of String, Double)
        Try
            OpenConn()
            Dim sqlCommand = New SqlCommand("REPLENISHMENT_BUFFER_PRODUCT_OFFTAKE", conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@spcode", spcode)
            sqlCommand.Parameters.AddWithValue("@date1", dateFrom.Date)
            sqlCommand.Parameters.AddWithValue("@date2", dateto.Date)
            Dim sdr As SqlDataReader = sqlCommand.ExecuteReader
            If sdr.HasRows Then
                While sdr.Read
                    ' Val turns the column into a Double, so the division is floating point: a
                    ' week of 0 yields Infinity (or NaN for a zero buffer) instead of raising an
                    ' error.
                    buffers.Add(sdr.Item("code"), Val(sdr.Item("BUFFER_CASE")) / week)
                End While
            End If
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return buffers
    End Function

    Public Function saveReplenishment(ByVal name As String, ByVal invDate As String, ByVal spcode As String,
                                      ByVal baseon As String, ByVal numberOfMonths As Integer, ByVal startDate As String,
                                      ByVal endDate As String, ByVal projection As Double, ByVal buffer As Double) As Integer
        Dim returnId As Integer = 0
        Dim dt As DataTable = New DataTable()
        Dim sqlCommand As SqlCommand
        Dim da As SqlDataAdapter = New SqlDataAdapter
        Try
            OpenConn()
            sqlCommand = New SqlCommand("REPLENISHMENT_ADD", conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@NAME", name)
            sqlCommand.Parameters.AddWithValue("@INV_DATE", invDate)
            sqlCommand.Parameters.AddWithValue("@SPCODE", spcode)
            sqlCommand.Parameters.AddWithValue("@BASE_ON", baseon)
            sqlCommand.Parameters.AddWithValue("@NUMBER_OF_MONTHS", numberOfMonths)
            ' invDate, startDate and endDate are sent as strings, so any conversion to dates
            ' happens on the server side.
            sqlCommand.Parameters.AddWithValue("@START_DATE", startDate)
            sqlCommand.Parameters.AddWithValue("@END_DATE", endDate)
            sqlCommand.Parameters.AddWithValue("@PROJECTION", projection)
            sqlCommand.Parameters.AddWithValue("@BUFFER_OVERRIDE", buffer)
            sqlCommand.Parameters.AddWithValue("@USERID", UserId)
            ' ExecuteScalar reads the first column of the first row. If the procedure returns no
            ' rows it yields Nothing, which converts to 0, the same as the starting value.
            returnId = sqlCommand.ExecuteScalar
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try

        Return returnId
    End Function

    ''' <summary>
    ''' Inserts one item row through REPLENISHMENT_ITEM_ADD, carrying the product's cost, price,
    ''' packaging, buffer, inventory figures, discrepancy, average offtake and suggested order
    ''' quantity.
    ''' </summary>
    Public Function saveReplenishmentItem(ByVal id As Integer, ByVal num As Integer, ByVal code As String,
                                          ByVal description As String, ByVal cost As Double, ByVal price As Double,
                                          ByVal packaging As Integer, ByVal buffer As Double, ByVal actualInventory As Double,
                                          ByVal inventory As Double, ByVal discrepancy As Double, ByVal offtake As Double,
                                          ByVal suggestedPo As Integer) As Integer
        Try
            OpenConn()
            Dim sqlCommand As SqlCommand = New SqlCommand("REPLENISHMENT_ITEM_ADD", conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@REPLENISMENT_ID", id)
            sqlCommand.Parameters.AddWithValue("@NUM", num)
            sqlCommand.Parameters.AddWithValue("@CODE", code)
            sqlCommand.Parameters.AddWithValue("@DESCRIPTION", description)
            sqlCommand.Parameters.AddWithValue("@COST", cost)
            sqlCommand.Parameters.AddWithValue("@PRICE", price)
            sqlCommand.Parameters.AddWithValue("@PACKAGING", packaging)
            sqlCommand.Parameters.AddWithValue("@BUFFER", buffer)
            sqlCommand.Parameters.AddWithValue("@ACTUAL_INVENTORY", actualInventory)
            sqlCommand.Parameters.AddWithValue("@INVENTORY", inventory)
            sqlCommand.Parameters.AddWithValue("@DISCREPANCY", discrepancy)
            sqlCommand.Parameters.AddWithValue("@OFFTAKE_AVE", offtake)
            sqlCommand.Parameters.AddWithValue("@SUGGESTED_PO", suggestedPo)
            ' The ByVal id is reused to hold the scalar result. The method therefore returns what
            ' the procedure selects, not the id passed in, and the caller's variable is unchanged;
            ' no result row gives 0.
            id = sqlCommand.ExecuteScalar
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return id
    End Function

    ''' <summary>
    ''' Rewrites the header identified by id with the same fields saveReplenishment takes, again
    ''' stamping the current UserId.
    ''' </summary>
    Public Function updateReplenishment(ByVal id As Integer, ByVal name As String, ByVal invDate As String, ByVal spcode As String,
                                     ByVal baseon As String, ByVal numberOfMonths As Integer, ByVal startDate As String,
                                     ByVal endDate As String, ByVal projection As Double, ByVal buffer As Double) As Boolean
        Dim updated = False
        Dim dt As DataTable = New DataTable()
        Dim sqlCommand As SqlCommand
        Dim da As SqlDataAdapter = New SqlDataAdapter
        Try
            OpenConn()
            sqlCommand = New SqlCommand("REPLENISHMENT_UPDATE", conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@Id", id)
            sqlCommand.Parameters.AddWithValue("@NAME", name)
            sqlCommand.Parameters.AddWithValue("@INV_DATE", invDate)
            sqlCommand.Parameters.AddWithValue("@SPCODE", spcode)
            sqlCommand.Parameters.AddWithValue("@BASE_ON", baseon)
            sqlCommand.Parameters.AddWithValue("@NUMBER_OF_MONTHS", numberOfMonths)
            sqlCommand.Parameters.AddWithValue("@START_DATE", startDate)
            sqlCommand.Parameters.AddWithValue("@END_DATE", endDate)
            sqlCommand.Parameters.AddWithValue("@PROJECTION", projection)
            sqlCommand.Parameters.AddWithValue("@BUFFER_OVERRIDE", buffer)
            sqlCommand.Parameters.AddWithValue("@USERID", UserId)
            sqlCommand.ExecuteNonQuery()
            ' Reached only when ExecuteNonQuery succeeds, and any failure is rethrown, so the
            ' method returns True or throws. An id that matches no row still returns True, since
            ' the affected row count is not checked.
            updated = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try

        Return updated
    End Function

    ''' <summary>
    ''' Removes a saved replenishment through REPLENISHMENT_DELETE. Like updateReplenishment, it
    ''' returns True or throws, without checking how many rows were affected.
    ''' </summary>
    Public Function deleteReplenishment(ByVal id As Integer) As Boolean
        Dim deleted = False
        Dim dt As DataTable = New DataTable()
        Dim sqlCommand As SqlCommand
        Dim da As SqlDataAdapter = New SqlDataAdapter
        Try
            OpenConn()
            sqlCommand = New SqlCommand("REPLENISHMENT_DELETE", conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@ID", id)
            sqlCommand.ExecuteNonQuery()
            deleted = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try

        Return deleted
    End Function

    Public Function deleteReplenishmentItem(ByVal id As Integer) As Boolean
        Dim deleted = False
        Dim dt As DataTable = New DataTable()
        Dim sqlCommand As SqlCommand
        Dim da As SqlDataAdapter = New SqlDataAdapter
        Try
            OpenConn()
            sqlCommand = New SqlCommand("REPLENISHMENT_ITEM_DELETE", conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@REPLENISMENT_ID", id)
            sqlCommand.ExecuteNonQuery()
            deleted = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try

        Return deleted
    End Function

    ''' <summary>
    ''' Runs REPLENISHMENT_HEAD_DELETE, a separate procedure from REPLENISHMENT_DELETE, and returns
    ''' True or throws regardless of rows affected.
    ''' </summary>
    Public Function deleteReplenishmentHead(ByVal id As Integer) As Boolean
        Dim deleted = False
        Dim dt As DataTable = New DataTable()
        Dim sqlCommand As SqlCommand
        Dim da As SqlDataAdapter = New SqlDataAdapter
        Try
            OpenConn()
            sqlCommand = New SqlCommand("REPLENISHMENT_HEAD_DELETE", conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@ID", id)
            sqlCommand.ExecuteNonQuery()
            deleted = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try

        Return deleted
    End Function

    ''' <summary>
    ''' Lists every saved header from REPLENISHMENT_HEAD_SELECT_ALL, which takes no parameters; an
    ''' empty store gives an empty table.
    ''' </summary>
    Public Function getSaveRelenishmentList() As DataTable
        Dim dt As DataTable = New DataTable()
        Try
            OpenConn()
            Dim sqlCommand As SqlCommand = New SqlCommand("REPLENISHMENT_HEAD_SELECT_ALL", conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            Dim da As SqlDataAdapter = New SqlDataAdapter()
            da.SelectCommand = sqlCommand
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Loads one header by id. The table has no rows when the id is unknown, so reading Rows(0)
    ''' without checking Rows.Count would fail.
    ''' </summary>
    Public Function getRelenishmentHead(ByVal id As Integer) As DataTable
        Dim dt As DataTable = New DataTable()
        Try
            OpenConn()
            Dim sqlCommand As SqlCommand = New SqlCommand("REPLENISHMENT_HEAD_SELECT", conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@ID", id)
            Dim da As SqlDataAdapter = New SqlDataAdapter()
            da.SelectCommand = sqlCommand
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Loads saved item rows by header id from REPLENISHMENT_SAVE_ITEM_SELECT, unlike
    ''' getReplenishmentItems, which selects by code.
    ''' </summary>
    Public Function getRelenishmentSaveItems(ByVal id As Integer) As DataTable
        Dim dt As DataTable = New DataTable()
        Try
            OpenConn()
            Dim sqlCommand As SqlCommand = New SqlCommand("REPLENISHMENT_SAVE_ITEM_SELECT", conn)
            sqlCommand.CommandType = CommandType.StoredProcedure
            sqlCommand.Parameters.AddWithValue("@ID", id)
            Dim da As SqlDataAdapter = New SqlDataAdapter()
            da.SelectCommand = sqlCommand
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return dt
    End Function
End Class
