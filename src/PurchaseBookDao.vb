''' <summary>
''' Wraps the purchase book's stored procedures and a few inline SQL statements. Each method opens
''' the shared connection with OpenConn, runs one command with named parameters, and closes conn in
''' Finally, so no connection stays open between calls. Readers fill and return a new DataTable.
''' Writers return True once the command has run, and any failure is rethrown to the caller, so
''' False never actually comes back. Header rows and their separately stored discount lines share a
''' reference number as key. A supplier code, invoice date and batch identify a group that can be
''' listed, discounted, checked for posting and posted, and a batch can be reopened.
''' </summary>
Public Class PurchaseBookDao

    Function getPurchaseBookHeader(ByVal invoice As String) As DataTable
        Dim tbl As New DataTable
        Dim sqlComm As SqlClient.SqlCommand
        Dim da As SqlClient.SqlDataAdapter
        Try
            OpenConn()
            sqlComm = New SqlClient.SqlCommand("purchase_book_select", conn)
            sqlComm.CommandType = 4 'CommandType.StoredProcedure
            sqlComm.Parameters.AddWithValue("@REFERENCE_NO", invoice)
            da = New SqlClient.SqlDataAdapter
            da.SelectCommand = sqlComm

            ' Fill finds conn already open, so it leaves the connection open afterwards and the
            ' Finally block is what closes it.
            da.Fill(tbl)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try

        Return tbl
    End Function

    ''' <summary>
    ''' Reads the discount lines stored under a reference number, the detail counterpart of
    ''' getPurchaseBookHeader.
    ''' </summary>
    Function getPurhaseBookDiscounts(reference As String) As DataTable
        Dim tbl As New DataTable
        Dim sqlComm As SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        Try
            OpenConn()
            sqlComm = New SqlClient.SqlCommand("PURCHASE_BOOK_DISCOUNT_SELECT", conn)
            sqlComm.CommandType = 4 'CommandType.StoredProcedure
            sqlComm.Parameters.AddWithValue("@REFERENCE_NO", reference)
            da.SelectCommand = sqlComm
            da.Fill(tbl)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return tbl
    End Function


    Function savePurchaseBookDiscount(refNo As String, num As Integer, code As String, description As String, rate As Double, amount As Double, remarks As String) As Boolean
        Dim result As Boolean = False
        Dim sqlComm As SqlClient.SqlCommand
        Try
            OpenConn()
            sqlComm = New SqlClient.SqlCommand("PURCHASE_BOOK_DISCOUNT_ADD", conn)
            sqlComm.CommandType = 4 'CommandType.StoredProcedure
            sqlComm.Parameters.AddWithValue("@REFERENCE_NO", refNo)
            sqlComm.Parameters.AddWithValue("@NUM", num)
            sqlComm.Parameters.AddWithValue("@CODE", code)
            sqlComm.Parameters.AddWithValue("@DESCRIPTION", description)
            sqlComm.Parameters.AddWithValue("@RATE", rate)
            sqlComm.Parameters.AddWithValue("@AMOUNT", amount)
            sqlComm.Parameters.AddWithValue("@REMARKS", remarks)
            ' UserId comes from shared program state rather than from a parameter, so the user
            ' recorded is whoever is set at the moment the call runs.
            sqlComm.Parameters.AddWithValue("@USERID", UserId)
            sqlComm.ExecuteNonQuery()
            result = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Removes the discount lines for a reference in one call. Combined with
    ''' savePurchaseBookDiscount, a caller can replace a reference's whole discount list by deleting
    ''' first and then adding each line.
    ''' </summary>
    Function deletePurchaseBookDiscounts(refNo As String) As Boolean
        Dim result As Boolean = False
        Dim sqlComm As SqlClient.SqlCommand
        Try
            OpenConn()
            sqlComm = New SqlClient.SqlCommand("PURCHASE_BOOK_DISCOUNT_DELETE", conn)
            sqlComm.CommandType = 4 'CommandType.StoredProcedure
            sqlComm.Parameters.AddWithValue("@REFERENCE_NO", refNo)
            sqlComm.ExecuteNonQuery()
            result = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return result
    End Function


    ''' <summary>
    ''' Inserts a purchase book header. The date arguments are strings and AddWithValue sends them
    ''' as text, so any date handling happens in the procedure.
    ''' </summary>
    Function savePurchaseBook(refNo As String, _
                                invDate As String, _
                                receivingNo As String, _
                                spcode As String, _
                                spName As String, _
                                terms As String, _
                                days As Integer, _
                                spInvoice As String, _
                                spInvDate As String, _
                                dueDate As String, _
                                delTo As String, _
                                remarks As String, _
                                amount As Double, _
                                discountTotal As Double, _
                                additionalDiscount As Double, _
                                payable As Double, _
        additionalDiscountAmount As Double, receivingDate As String) As Boolean
        Dim result As Boolean = False
        Dim sqlComm As SqlClient.SqlCommand
        Try
            OpenConn()
            sqlComm = New SqlClient.SqlCommand("PURCHASE_BOOK_ADD", conn)
            sqlComm.CommandType = 4 'CommandType.StoredProcedure
            ' Parameters are matched to the procedure by name, so their order here need not follow
            ' the signature, where payable comes before additionalDiscountAmount.
            sqlComm.Parameters.AddWithValue("@REFERENCE_NO", refNo)
            sqlComm.Parameters.AddWithValue("@INVDATE", invDate)
            sqlComm.Parameters.AddWithValue("@RECEIVING_NO", receivingNo)
            sqlComm.Parameters.AddWithValue("@SPCODE", spcode)
            sqlComm.Parameters.AddWithValue("@SPNAME", spName)
            sqlComm.Parameters.AddWithValue("@TERMS", terms)
            sqlComm.Parameters.AddWithValue("@DAYS", days)
            sqlComm.Parameters.AddWithValue("@SP_INVOICE", spInvoice)
            sqlComm.Parameters.AddWithValue("@SP_INVOICE_DATE", spInvDate)
            sqlComm.Parameters.AddWithValue("@DUE_DATE", dueDate)
            sqlComm.Parameters.AddWithValue("@DELIVER_TO", delTo)
            sqlComm.Parameters.AddWithValue("@REMARKS", remarks)
            sqlComm.Parameters.AddWithValue("@AMOUNT", amount)
            sqlComm.Parameters.AddWithValue("@DISCOUNT_TOTAL", discountTotal)
            sqlComm.Parameters.AddWithValue("@ADDITIONAL_DISCOUNT", additionalDiscount)
            sqlComm.Parameters.AddWithValue("@ADDITIONAL_DISCOUNT_AMOUNT", additionalDiscountAmount)
            sqlComm.Parameters.AddWithValue("@PAYABLE", payable)
            sqlComm.Parameters.AddWithValue("@USERID", UserId)
            sqlComm.Parameters.AddWithValue("@RECEIVING_DATE", receivingDate)

            sqlComm.ExecuteNonQuery()
            result = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Takes exactly the same arguments as savePurchaseBook and differs only in calling
    ''' PURCHASE_BOOK_UPDATE, so a new column has to be added to both methods to keep them in step.
    ''' </summary>
    Function updatePurchaseBook(refNo As String, _
                                invDate As String, _
                                receivingNo As String, _
                                spcode As String, _
                                spName As String, _
                                terms As String, _
                                days As Integer, _
                                spInvoice As String, _
                                spInvDate As String, _
                                dueDate As String, _
                                delTo As String, _
                                remarks As String, _
                                amount As Double, _
                                discountTotal As Double, _
                                additionalDiscount As Double, _
                                payable As Double, _
        additionalDiscountAmount As Double, receivingDate As String) As Boolean
        Dim result As Boolean = False
        Dim sqlComm As SqlClient.SqlCommand
        Try
            OpenConn()
            sqlComm = New SqlClient.SqlCommand("PURCHASE_BOOK_UPDATE", conn)
            sqlComm.CommandType = 4 'CommandType.StoredProcedure
            sqlComm.Parameters.AddWithValue("@REFERENCE_NO", refNo)
            sqlComm.Parameters.AddWithValue("@INVDATE", invDate)
            sqlComm.Parameters.AddWithValue("@RECEIVING_NO", receivingNo)
            sqlComm.Parameters.AddWithValue("@SPCODE", spcode)
            sqlComm.Parameters.AddWithValue("@SPNAME", spName)
            sqlComm.Parameters.AddWithValue("@TERMS", terms)
            sqlComm.Parameters.AddWithValue("@DAYS", days)
            sqlComm.Parameters.AddWithValue("@SP_INVOICE", spInvoice)
            sqlComm.Parameters.AddWithValue("@SP_INVOICE_DATE", spInvDate)
            sqlComm.Parameters.AddWithValue("@DUE_DATE", dueDate)
            sqlComm.Parameters.AddWithValue("@DELIVER_TO", delTo)
            sqlComm.Parameters.AddWithValue("@REMARKS", remarks)
            sqlComm.Parameters.AddWithValue("@AMOUNT", amount)
            sqlComm.Parameters.AddWithValue("@DISCOUNT_TOTAL", discountTotal)
            sqlComm.Parameters.AddWithValue("@ADDITIONAL_DISCOUNT", additionalDiscount)
            sqlComm.Parameters.AddWithValue("@ADDITIONAL_DISCOUNT_AMOUNT", additionalDiscountAmount)
            sqlComm.Parameters.AddWithValue("@PAYABLE", payable)
            sqlComm.Parameters.AddWithValue("@USERID", UserId)
            sqlComm.Parameters.AddWithValue("@RECEIVING_DATE", receivingDate)
            sqlComm.ExecuteNonQuery()
            result = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Deletes the header for a reference. Its discount lines are removed by
    ''' deletePurchaseBookDiscounts, which this method does not call.
    ''' </summary>
    Function deletePurchaseBook(refNo As String) As Boolean
        Dim result As Boolean = False
        Dim sqlComm As SqlClient.SqlCommand
        Try
            OpenConn()
            sqlComm = New SqlClient.SqlCommand("PURCHASE_BOOK_DELETE", conn)
            sqlComm.CommandType = 4 'CommandType.StoredProcedure
            sqlComm.Parameters.AddWithValue("@REFERENCE_NO", refNo)
            sqlComm.ExecuteNonQuery()
            result = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Lists purchase book entries filtered by the posted flag, which AddWithValue sends as a bit
    ''' parameter.
    ''' </summary>
    Function getPurchaseBookList(posted As Boolean) As DataTable
        Dim tbl As New DataTable
        Dim sqlComm As SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        Try
            OpenConn()
            sqlComm = New SqlClient.SqlCommand("PURCHASE_BOOK_LIST", conn)
            sqlComm.CommandType = 4 'CommandType.StoredProcedure
            sqlComm.Parameters.AddWithValue("@POSTED", posted)
            da.SelectCommand = sqlComm
            da.Fill(tbl)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return tbl

    End Function

    Function getPurchaseBookGroupList(spcode As String, invdate As Date, posted As Boolean, batch As String) As DataTable
        Dim tbl As New DataTable
        Dim sqlComm As SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        Try
            OpenConn()
            If posted Then
                sqlComm = New SqlClient.SqlCommand("PURCHASE_BOOK_LIST_GROUP_POSTED", conn)
            Else
                sqlComm = New SqlClient.SqlCommand("PURCHASE_BOOK_LIST_GROUP", conn)
            End If
            sqlComm.CommandType = 4 'CommandType.StoredProcedure
            ' The parameter set must match the procedure chosen above, so both If blocks test the
            ' same flag and have to change together.
            If posted Then
                sqlComm.Parameters.AddWithValue("@BATCH", batch)
            Else
                sqlComm.Parameters.AddWithValue("@SPCODE", spcode)
                sqlComm.Parameters.AddWithValue("@INVDATE", invdate)
                ' Inside this branch posted is always False, so @POSTED always carries False.
                sqlComm.Parameters.AddWithValue("@POSTED", posted)
            End If

            da.SelectCommand = sqlComm
            da.Fill(tbl)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return tbl


    End Function

    Function updateDiscount(spcode As String, invdate As Date, rate As Double, amount As Double, ewt As Double, batch As String) As Boolean
        Dim result As Boolean = False
        Dim sqlComm As SqlClient.SqlCommand
        Try
            OpenConn()
            sqlComm = New SqlClient.SqlCommand("PURCHASE_BOOK_UPDATE_DISCOUNT", conn)
            sqlComm.CommandType = 4
            sqlComm.Parameters.AddWithValue("@SPCODE", spcode)
            sqlComm.Parameters.AddWithValue("@INVDATE", invdate)
            sqlComm.Parameters.AddWithValue("@ADDITIONAL_DISCOUNT", rate)
            sqlComm.Parameters.AddWithValue("@ADDITIONAL_DISCOUNT_AMOUNT", amount)
            sqlComm.Parameters.AddWithValue("@EWT", ewt)
            sqlComm.Parameters.AddWithValue("@BATCH", batch)
            sqlComm.ExecuteNonQuery()
            result = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Reports whether any posted row exists for the supplier, date and batch by counting matches.
    ''' Here invdate is a string, unlike the Date that the other group methods take.
    ''' </summary>
    Function groupIsPosted(spcode As String, invdate As String, batch As String) As Boolean
        Dim result As Boolean = False
        Try
            OpenConn()
            Dim sqlComm As New SqlClient.SqlCommand("SELECT COUNT(*) FROM PURCHASE_BOOK WHERE SPCODE = @SPCODE AND INVDATE = @INVDATE AND POSTED = 1 AND POST_BATCH = @BATCH", conn)
            ' Each argument is coalesced to an empty string so that a Nothing value does not leave
            ' the parameter without a value, which SqlClient rejects as a missing parameter. An
            ' absent argument therefore only matches rows whose column is empty.
            sqlComm.Parameters.AddWithValue("@SPCODE", If(spcode, ""))
            sqlComm.Parameters.AddWithValue("@INVDATE", If(invdate, ""))
            sqlComm.Parameters.AddWithValue("@BATCH", If(batch, ""))
            ' ExecuteScalar returns the COUNT as an Object that is converted implicitly to
            ' Integer. A count of 0 leaves result False, and any count of 1 or more, say 3, sets
            ' it True.
            Dim queryresult As Integer = sqlComm.ExecuteScalar
            If queryresult = 0 Then
                'do nothing
            ElseIf queryresult >= 1 Then
                result = True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try

        Return result
    End Function

    Function postPurchase(spcode As String, invdate As Date, batch As String) As Boolean
        Dim result As Boolean = False
        Dim sqlComm As SqlClient.SqlCommand
        Try
            OpenConn()
            sqlComm = New SqlClient.SqlCommand("PURCHASE_BOOK_POST", conn)
            sqlComm.CommandType = 4
            sqlComm.Parameters.AddWithValue("@SPCODE", spcode)
            sqlComm.Parameters.AddWithValue("@INVDATE", invdate)
            sqlComm.Parameters.AddWithValue("@USER_ID", UserId)
            sqlComm.Parameters.AddWithValue("@BATCH", batch)
            sqlComm.ExecuteNonQuery()
            result = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Reopens by batch alone, without a supplier code or date, so whatever the procedure matches
    ''' for that batch is reopened.
    ''' </summary>
    Function reopenPurchaseBookSummary(batch As String) As Boolean
        Dim result As Boolean = False
        Dim sqlComm As SqlClient.SqlCommand
        Try
            OpenConn()
            sqlComm = New SqlClient.SqlCommand("PURCHASE_BOOK_REOPEN", conn)
            sqlComm.CommandType = 4
            sqlComm.Parameters.AddWithValue("@USER_ID", UserId)
            sqlComm.Parameters.AddWithValue("@BATCH", batch)
            sqlComm.ExecuteNonQuery()
            result = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Reads the posted summary and takes no parameters.
    ''' </summary>
    Function getPostedPurchaseBookSummary() As DataTable
        Dim tbl As New DataTable
        Dim sqlComm As SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        Try
            OpenConn()
            ' CommandType stays at its Text default. SQL Server treats a batch whose only
            ' statement is a procedure name as a call to that procedure, so the procedure still
            ' runs.
            sqlComm = New SqlClient.SqlCommand("PURCHASE_BOOK_POSTED_SUMMARY", conn)
            da.SelectCommand = sqlComm
            da.Fill(tbl)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try

        Return tbl
    End Function

    ''' <summary>
    ''' Finds entries by the supplier's own invoice number rather than by reference number. SELECT *
    ''' returns every table column, so the DataTable's columns follow the table's current layout.
    ''' </summary>
    Function getPurchaseBookWithSPInvoice(spInvoice As String) As DataTable
        Dim tbl As New DataTable
        Dim sqlComm As SqlClient.SqlCommand
        Dim da As SqlClient.SqlDataAdapter
        Try
            OpenConn()
            sqlComm = New SqlClient.SqlCommand("SELECT * FROM PURCHASE_BOOK WHERE SP_INVOICE = @SP_INVOICE", conn)
            ' Nothing becomes an empty string, so the parameter always carries a value and then
            ' matches only rows with an empty SP_INVOICE.
            sqlComm.Parameters.AddWithValue("@SP_INVOICE", If(spInvoice, ""))
            da = New SqlClient.SqlDataAdapter
            da.SelectCommand = sqlComm
            da.Fill(tbl)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try

        Return tbl
    End Function

    ''' <summary>
    ''' Sets RECEIVING_DATE on every entry sharing the supplier invoice number, not on just one
    ''' reference. The row count from ExecuteNonQuery is ignored, so True comes back even when
    ''' nothing matched.
    ''' </summary>
    Function updateDeliveryDate(spInvoice As String, delDate As String) As Boolean
        Dim result As Boolean = False
        Dim sqlComm As SqlClient.SqlCommand
        Try
            OpenConn()
            sqlComm = New SqlClient.SqlCommand("UPDATE PURCHASE_BOOK SET RECEIVING_DATE = @RECEIVING_DATE WHERE SP_INVOICE = @SP_INVOICE", conn)
            ' delDate is written as the text given, and Nothing is stored as an empty string.
            sqlComm.Parameters.AddWithValue("@RECEIVING_DATE", If(delDate, ""))
            sqlComm.Parameters.AddWithValue("@SP_INVOICE", If(spInvoice, ""))
            sqlComm.ExecuteNonQuery()
            result = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return result
    End Function


End Class
