' Wraps SQL Server stored procedures that read and change vouchers and their linked payable
' invoices and adjustments, with each method making one round trip. Every method follows the same
' sequence: it opens the connection through connection.OpenConn, builds a StoredProcedure
' SqlCommand on connection.conn, binds named parameters with AddWithValue, runs the command
' through a SqlDataAdapter fill, ExecuteScalar or ExecuteNonQuery, and closes conn in a Finally
' block. Reads return a new DataTable, counts return an Integer, and writes return a Boolean flag.
' Writes that record who acted also pass the UserId value as @USERID. Because each call opens and
' closes the connection itself, callers need no setup order, but all methods work through the same
' connection object rather than each owning one.
Imports System.Data.SqlClient
Public Class VoucherDao
    '''''' INVOICE/ADJUSTMENTS
    Public Function getVoucherPayables(ByVal voucherNo As String) As DataTable
        ' Returns the VOUCHER_PURCHASE_BOOK_SELECT rows for one voucher number. The table is
        ' created before the Try, so a query that matches nothing gives an empty DataTable rather
        ' than Nothing.
        Dim vpBook As New DataTable
        Dim cmd As SqlCommand
        Dim ada As New SqlDataAdapter
        Try
            ' Opening inside the Try means a failure to connect also reaches the Finally, which
            ' closes conn before the exception propagates.
            connection.OpenConn()
            cmd = New SqlCommand("VOUCHER_PURCHASE_BOOK_SELECT", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@VOUCHER_NO", voucherNo)
            ada.SelectCommand = cmd
            ada.Fill(vpBook)
        Catch ex As Exception
            ' Rethrows the caught exception, so callers receive the original database or
            ' conversion error. The Catch does no handling of its own.
            Throw ex
        Finally
            ' Runs on both success and failure, so the connection is closed after every call. The
            ' DataTable is already complete by then, because Fill reads all rows before it
            ' returns.
            conn.Close()
        End Try
        Return vpBook
    End Function
    Public Function getVoucherAdjustments(ByVal voucherNo As String) As DataTable
        ' Same shape as getVoucherPayables, but reads VOUCHER_ADJUSTMENTS_SELECT, which gives the
        ' adjustments side of the same voucher under the same @VOUCHER_NO key.
        Dim vpBook As New DataTable
        Dim cmd As SqlCommand
        Dim ada As New SqlDataAdapter
        Try
            connection.OpenConn()
            cmd = New SqlCommand("VOUCHER_ADJUSTMENTS_SELECT", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@VOUCHER_NO", voucherNo)
            ada.SelectCommand = cmd
            ada.Fill(vpBook)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return vpBook
    End Function

    ''' <summary>
    ''' Looks up invoice rows by invoice identifier and spcode together. Both values are bound as
    ''' strings, so AddWithValue sends them as nvarchar and SQL Server converts them to whatever the
    ''' procedure expects.
    ''' </summary>
    Public Function getVoucherInvoiceItem(invoice As String, spcode As String) As DataTable
        Dim vpBook As New DataTable
        Dim cmd As SqlCommand
        Dim ada As New SqlDataAdapter
        Try
            connection.OpenConn()
            cmd = New SqlCommand("VOUCHER_INVOICE_SELECT", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@invoice", invoice)
            cmd.Parameters.AddWithValue("@spcode", spcode)
            ada.SelectCommand = cmd
            ada.Fill(vpBook)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return vpBook
    End Function

    ''' <summary>
    ''' Adjustment counterpart of getVoucherInvoiceItem, keyed by a record id passed as text plus
    ''' spcode.
    ''' </summary>
    Public Function getVoucherAdjustmentItem(recordId As String, spcode As String) As DataTable
        Dim vpBook As New DataTable
        Dim cmd As SqlCommand
        Dim ada As New SqlDataAdapter
        Try
            connection.OpenConn()
            cmd = New SqlCommand("VOUCHER_ADJUSTMENT_ITEM_SELECT", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@RECORD_ID", recordId)
            cmd.Parameters.AddWithValue("@SPCODE", spcode)
            ada.SelectCommand = cmd
            ada.Fill(vpBook)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return vpBook
    End Function
    ''' <summary>
    ''' Returns the single value produced by VOUCHER_INVOICE_SELECT_COUNT for the given spcode.
    ''' </summary>
    Public Function getPayableCount(ByVal spcode As String) As Integer
        Dim count As Integer = 0
        Try
            connection.OpenConn()
            Dim cmd As New SqlCommand("VOUCHER_INVOICE_SELECT_COUNT", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@SPCODE", spcode)
            ' ExecuteScalar yields the first column of the first row as an Object, and VB converts
            ' it implicitly to Integer. If the procedure returns no rows the Object is Nothing and
            ' count becomes 0; a value that cannot convert raises an exception, which the Catch
            ' rethrows.
            count = cmd.ExecuteScalar()
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return count
    End Function
    ''' <summary>
    ''' Adjustment counterpart of getPayableCount, with the same scalar conversion and the same
    ''' result of 0 when no row comes back.
    ''' </summary>
    Public Function getAdjustmentsCount(ByVal spcode As String) As Integer
        Dim count As Integer = 0
        Try
            connection.OpenConn()
            Dim cmd As New SqlCommand("VOUCHER_ADJUSTMENTS_SELECT_COUNT", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@SPCODE", spcode)
            count = cmd.ExecuteScalar()
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return count
    End Function
    ''' <summary>
    ''' Filters invoices by spcode and voucher number together via VOUCHER_INVOICE_SEARCH. How an
    ''' empty voucher string narrows the result is left entirely to the procedure.
    ''' </summary>
    Public Function getPayableSearchList(ByVal spcode As String, ByVal voucher As String) As DataTable
        Dim vpBook As New DataTable
        Dim cmd As SqlCommand
        Dim ada As New SqlDataAdapter
        Try
            connection.OpenConn()
            cmd = New SqlCommand("VOUCHER_INVOICE_SEARCH", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@SPCODE", spcode)
            cmd.Parameters.AddWithValue("@VOUCHER_NO", voucher)
            ada.SelectCommand = cmd
            ada.Fill(vpBook)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return vpBook
    End Function
    ''' <summary>
    ''' Adjustment counterpart of getPayableSearchList, taking the same two filters under the same
    ''' parameter names.
    ''' </summary>
    Public Function getAdjustmentSearchList(ByVal spcode As String, ByVal voucher As String) As DataTable
        Dim vpBook As New DataTable
        Dim cmd As SqlCommand
        Dim ada As New SqlDataAdapter
        Try
            connection.OpenConn()
            cmd = New SqlCommand("VOUCHER_ADJUSTMENTS_SEARCH", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@SPCODE", spcode)
            cmd.Parameters.AddWithValue("@VOUCHER_NO", voucher)
            ada.SelectCommand = cmd
            ada.Fill(vpBook)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return vpBook
    End Function
    ''' <summary>
    ''' Creates a voucher header through VOUCHER_ADD. The money values arrive as Double, so
    ''' AddWithValue binds them as SQL float, while the two dates arrive as text and are parsed here
    ''' before the command runs.
    ''' </summary>
    Public Function saveVoucher(ByVal refNo As String, ByVal invDate As String, ByVal payeeCode As String, ByVal payeeName As String,
                                ByVal bank As String, ByVal check As String, ByVal checkDate As String, ByVal amount As Double, ByVal adjustmentCredit As Double,
                                ByVal adjustmentDebit As Double, ByVal payable As Double, remarks As String) As Boolean
        Dim isCreated As Boolean = False
        Try
            connection.OpenConn()
            Dim cmd As New SqlCommand("VOUCHER_ADD", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@REFERENCE_NO", refNo)
            ' Convert.ToDateTime parses with the current culture, so the text must be in a form
            ' that culture accepts, and unreadable text throws FormatException. Because Trim is
            ' called first, a Nothing string throws NullReferenceException before any parsing
            ' happens.
            cmd.Parameters.AddWithValue("@INVDATE", Convert.ToDateTime(invDate.Trim))
            cmd.Parameters.AddWithValue("@PAYEE_CODE", payeeCode)
            cmd.Parameters.AddWithValue("@PAYEE_NAME", payeeName)
            cmd.Parameters.AddWithValue("@BANK_CODE", bank)
            cmd.Parameters.AddWithValue("@CHECK_NO", check)
            cmd.Parameters.AddWithValue("@CHECK_DATE", Convert.ToDateTime(checkDate.Trim))
            cmd.Parameters.AddWithValue("@AMOUNT", amount)
            cmd.Parameters.AddWithValue("@ADJUSTMENTS_CREDIT", adjustmentCredit)
            cmd.Parameters.AddWithValue("@ADJUSTMENTS_DEBIT", adjustmentDebit)
            cmd.Parameters.AddWithValue("@PAYABLE", payable)
            cmd.Parameters.AddWithValue("@REMARKS", remarks)
            cmd.Parameters.AddWithValue("@USERID", UserId)
            ' The row count returned by ExecuteNonQuery is ignored, so the flag shows only that
            ' the procedure ran without an error, not that a row was written.
            cmd.ExecuteNonQuery()
            isCreated = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        ' This is True whenever the method returns normally, since every failure leaves through
        ' the rethrow; a caller testing for False will not see it.
        Return isCreated
    End Function
    Public Function updateVoucher(ByVal refNo As String, ByVal invDate As String, ByVal payeeCode As String, ByVal payeeName As String,
                                  ByVal bank As String, ByVal check As String, ByVal checkDate As String, ByVal amount As Double, ByVal adjustmentCredit As Double,
                                  ByVal adjustmentDebit As Double, ByVal payable As Double, remarks As String) As Boolean
        Dim isUpdated As Boolean = False
        Try
            connection.OpenConn()
            Dim cmd As New SqlCommand("VOUCHER_UPDATE", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@REFERENCE_NO", refNo)
            ' Unlike saveVoucher, the text is not trimmed first. Convert.ToDateTime returns
            ' DateTime.MinValue for a Nothing string instead of throwing, and the parser still
            ' accepts surrounding spaces.
            cmd.Parameters.AddWithValue("@INVDATE", Convert.ToDateTime(invDate))
            cmd.Parameters.AddWithValue("@PAYEE_CODE", payeeCode)
            cmd.Parameters.AddWithValue("@PAYEE_NAME", payeeName)
            cmd.Parameters.AddWithValue("@BANK_CODE", bank)
            cmd.Parameters.AddWithValue("@CHECK_NO", check)
            cmd.Parameters.AddWithValue("@CHECK_DATE", Convert.ToDateTime(checkDate))
            cmd.Parameters.AddWithValue("@AMOUNT", amount)
            cmd.Parameters.AddWithValue("@ADJUSTMENTS_CREDIT", adjustmentCredit)
            cmd.Parameters.AddWithValue("@ADJUSTMENTS_DEBIT", adjustmentDebit)
            cmd.Parameters.AddWithValue("@PAYABLE", payable)
            cmd.Parameters.AddWithValue("@REMARKS", remarks)
            cmd.Parameters.AddWithValue("@USERID", UserId)
            cmd.ExecuteNonQuery()
            isUpdated = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return isUpdated
    End Function

    Public Function saveVoucherPayable(ByVal voucher As String, ByVal num As Integer, ByVal purchaseBookNo As String, ByVal amount As Double, ByVal remarks As String) As Boolean
        Dim isCreated As Boolean = False
        Try
            connection.OpenConn()
            Dim cmd As New SqlCommand("VOUCHER_INVOICE_ADD", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@VOUCHER_NO", voucher)
            cmd.Parameters.AddWithValue("@NUM", num)
            cmd.Parameters.AddWithValue("@PURCHASE_BOOK_NO", purchaseBookNo)
            cmd.Parameters.AddWithValue("@AMOUNT", amount)
            cmd.Parameters.AddWithValue("@REMARKS", remarks)
            cmd.Parameters.AddWithValue("@USERID", UserId)
            cmd.ExecuteNonQuery()
            isCreated = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return isCreated
    End Function
    Public Function saveVoucherAdjustment(ByVal voucher As String, ByVal num As Integer, ByVal recId As String, ByVal amount As Double, ByVal remarks As String) As Boolean
        Dim isCreated As Boolean = False
        Try
            connection.OpenConn()
            Dim cmd As New SqlCommand("VOUCHER_ADJUSTMENTS_ADD", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@VOUCHER_NO", voucher)
            cmd.Parameters.AddWithValue("@NUM", num)
            cmd.Parameters.AddWithValue("@ADJUSTMENT_REC_ID", recId)
            cmd.Parameters.AddWithValue("@AMOUNT", amount)
            cmd.Parameters.AddWithValue("@REMARKS", remarks)
            cmd.Parameters.AddWithValue("@USERID", UserId)
            cmd.ExecuteNonQuery()
            isCreated = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return isCreated
    End Function
    ''' <summary>
    ''' Deletes by voucher number alone, with no num or record id, so it acts on whatever the
    ''' procedure matches for that voucher rather than on one chosen line. Re-adding lines means
    ''' calling saveVoucherAdjustment once per line.
    ''' </summary>
    Public Function deleteVoucherAdjustment(ByVal voucher As String) As Boolean
        Dim isDeleted As Boolean = False
        Try
            connection.OpenConn()
            Dim cmd As New SqlCommand("VOUCHER_ADJUSTMENTS_DELETE", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@VOUCHER_NO", voucher)
            cmd.ExecuteNonQuery()
            isDeleted = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return isDeleted
    End Function
    ''' <summary>
    ''' Invoice counterpart of deleteVoucherAdjustment, keyed only by voucher number in the same
    ''' way.
    ''' </summary>
    Public Function deleteVoucherPayable(ByVal voucher As String) As Boolean
        Dim isDeleted As Boolean = False
        Try
            connection.OpenConn()
            Dim cmd As New SqlCommand("VOUCHER_INVOICE_DELETE", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@VOUCHER_NO", voucher)
            cmd.ExecuteNonQuery()
            isDeleted = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return isDeleted
    End Function

    Public Function getForceIncludeAdjustments(ByVal purchaseBook As String, ByVal raw As Boolean) As DataTable
        Dim vpBook As New DataTable
        Dim cmd As SqlCommand
        Dim ada As New SqlDataAdapter
        Try
            connection.OpenConn()
            ' For example, raw True runs VOUCHER_ADJUSTMENT_FORCE_INCLUDE_ROW and raw False runs
            ' VOUCHER_ADJUSTMENT_FORCE_INCLUDE. Both branches assign cmd, so it is always set
            ' before CommandType is changed below.
            If (raw) Then
                cmd = New SqlCommand("VOUCHER_ADJUSTMENT_FORCE_INCLUDE_ROW", connection.conn)
            Else
                cmd = New SqlCommand("VOUCHER_ADJUSTMENT_FORCE_INCLUDE", connection.conn)
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@PURCHASE_BOOK", purchaseBook)
            ada.SelectCommand = cmd
            ada.Fill(vpBook)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return vpBook
    End Function

    ''' <summary>
    ''' Removes the voucher identified by reference number through VOUCHER_DELETE. This method
    ''' touches only that procedure; the invoice and adjustment line deletes are separate calls
    ''' keyed by the same number.
    ''' </summary>
    Public Function deleteVoucher(ByVal voucher As String) As Boolean
        Dim isDeleted As Boolean = False
        Try
            connection.OpenConn()
            Dim cmd As New SqlCommand("VOUCHER_DELETE", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@REFERENCE_NO", voucher)
            cmd.ExecuteNonQuery()
            isDeleted = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return isDeleted
    End Function
    ''' <summary>
    ''' Lists vouchers filtered by a Boolean, which AddWithValue sends as a SQL bit, so True arrives
    ''' as 1 and False as 0.
    ''' </summary>
    Public Function getVoucherList(ByVal posted As Boolean) As DataTable
        Dim voucher As New DataTable
        Dim cmd As SqlCommand
        Dim ada As New SqlDataAdapter
        Try
            connection.OpenConn()
            cmd = New SqlCommand("VOUCHER_LIST", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@POSTED", posted)
            ada.SelectCommand = cmd
            ada.Fill(voucher)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return voucher
    End Function
    ''' <summary>
    ''' Lists vouchers filtered by a status string passed as given, so which values match is decided
    ''' by VOUCHER_LIST_STATUS.
    ''' </summary>
    Public Function getVoucherListStatus(ByVal status As String) As DataTable
        Dim voucher As New DataTable
        Dim cmd As SqlCommand
        Dim ada As New SqlDataAdapter
        Try
            connection.OpenConn()
            cmd = New SqlCommand("VOUCHER_LIST_STATUS", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@STATUS", status)
            ada.SelectCommand = cmd
            ada.Fill(voucher)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return voucher
    End Function

    Public Function getVoucherById(ByVal voucher As String) As DataTable
        Dim voucherDt As New DataTable
        Dim cmd As SqlCommand
        Dim ada As New SqlDataAdapter
        Try
            connection.OpenConn()
            cmd = New SqlCommand("VOUCHER_SELECT", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@REFERENCE_NO", voucher)
            ada.SelectCommand = cmd
            ada.Fill(voucherDt)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return voucherDt
    End Function
    ''' <summary>
    ''' Posts a voucher, sending who checked it, who approved it and remarks alongside the acting
    ''' UserId. These three are passed exactly as given, unlike signVoucher, which uses DBNull.Value
    ''' to send SQL NULL explicitly.
    ''' </summary>
    Public Function postVoucher(voucher As String, checkBy As String, approveBy As String, remarks As String) As Boolean
        Dim isPosted As Boolean = False
        Try
            connection.OpenConn()
            Dim cmd As New SqlCommand("VOUCHER_POST", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@REFERENCE_NO", voucher)
            cmd.Parameters.AddWithValue("@USERID", UserId)
            cmd.Parameters.AddWithValue("@POSTED_CHECK_BY", checkBy)
            cmd.Parameters.AddWithValue("@POSTED_APPROVED_BY", approveBy)
            cmd.Parameters.AddWithValue("@POSTED_REMARKS", remarks)
            cmd.ExecuteNonQuery()
            isPosted = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return isPosted
    End Function
    ''' <summary>
    ''' Reverts a voucher through VOUCHER_REOPEN, sending only the reference number and UserId.
    ''' </summary>
    Public Function reopenVoucher(ByVal voucher As String) As Boolean
        Dim isReopen As Boolean = False
        Try
            connection.OpenConn()
            Dim cmd As New SqlCommand("VOUCHER_REOPEN", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@REFERENCE_NO", voucher)
            cmd.Parameters.AddWithValue("@USERID", UserId)
            cmd.ExecuteNonQuery()
            isReopen = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return isReopen
    End Function
    Public Function signVoucher(ByVal voucher As String) As Boolean
        Dim isSigned As Boolean = False
        Try
            connection.OpenConn()
            Dim cmd As New SqlCommand("VOUCHER_SIGN", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@REFERENCE_NO", voucher)
            ' DBNull.Value is used rather than Nothing because SqlClient treats a parameter whose
            ' Value is Nothing as not supplied, whereas DBNull.Value sends NULL.
            cmd.Parameters.AddWithValue("@SIGNED_BY", DBNull.Value)
            cmd.Parameters.AddWithValue("@REMARKS", DBNull.Value)
            cmd.Parameters.AddWithValue("@USERID", UserId)
            cmd.ExecuteNonQuery()
            isSigned = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return isSigned
    End Function
    ''' <summary>
    ''' Mirror of signVoucher against VOUCHER_UNSIGNED, sending the same two NULL parameters.
    ''' </summary>
    Public Function unSignVoucher(voucher As String) As Boolean
        Dim isUnsigned As Boolean = False
        Try
            connection.OpenConn()
            Dim cmd As New SqlCommand("VOUCHER_UNSIGNED", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@REFERENCE_NO", voucher)
            cmd.Parameters.AddWithValue("@SIGNED_BY", DBNull.Value)
            cmd.Parameters.AddWithValue("@REMARKS", DBNull.Value)
            cmd.Parameters.AddWithValue("@USERID", UserId)
            cmd.ExecuteNonQuery()
            isUnsigned = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return isUnsigned
    End Function

    ''' <summary>
    ''' Calls VOUCHER_RECEIVE with released-by, received-by and remarks all sent as NULL, so the
    ''' caller controls only the reference number and the release date.
    ''' </summary>
    Public Function releaseVoucher(voucher As String, releasedDate As String) As Boolean
        Dim isReceived As Boolean = False
        Try
            connection.OpenConn()
            Dim cmd As New SqlCommand("VOUCHER_RECEIVE", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@REFERENCE_NO", voucher)
            cmd.Parameters.AddWithValue("@RELEASED_BY", DBNull.Value)
            cmd.Parameters.AddWithValue("@RECEIVED_BY", DBNull.Value)
            cmd.Parameters.AddWithValue("@REMARKS", DBNull.Value)
            cmd.Parameters.AddWithValue("@USERID", UserId)
            ' The date text is parsed under the current culture before ExecuteNonQuery runs. A
            ' Nothing string becomes DateTime.MinValue, and unreadable text throws FormatException
            ' before anything reaches the database.
            cmd.Parameters.AddWithValue("@RELEASE_DATE", Convert.ToDateTime(releasedDate))
            cmd.ExecuteNonQuery()
            isReceived = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return isReceived
    End Function
    ''' <summary>
    ''' Cancels a voucher, recording the reason, remarks and approver together with the acting
    ''' UserId in one procedure call.
    ''' </summary>
    Public Function cancelVoucher(voucher As String, reason As String, remarks As String, approveBy As String) As Boolean
        Dim isCancel As Boolean = False
        Try
            connection.OpenConn()
            Dim cmd As New SqlCommand("VOUCHER_CANCEL", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@REFERENCE_NO", voucher)
            cmd.Parameters.AddWithValue("@CANCEL_REASON", reason)
            cmd.Parameters.AddWithValue("@CANCEL_REMARKS", remarks)
            cmd.Parameters.AddWithValue("@CANCEL_APPROVED_BY", approveBy)
            cmd.Parameters.AddWithValue("@USERID", UserId)
            cmd.ExecuteNonQuery()
            isCancel = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return isCancel
    End Function

    ''' <summary>
    ''' Takes no parameters, so VOUCHER_LIST_CANCEL alone decides which vouchers come back.
    ''' </summary>
    Public Function getVoucherListCancel() As DataTable
        Dim voucher As New DataTable
        Dim cmd As SqlCommand
        Dim ada As New SqlDataAdapter
        Try
            connection.OpenConn()
            cmd = New SqlCommand("VOUCHER_LIST_CANCEL", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            ada.SelectCommand = cmd
            ada.Fill(voucher)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return voucher
    End Function
End Class
