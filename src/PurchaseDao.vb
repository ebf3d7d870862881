' Wraps the purchase stored procedures for invoice headers, line items, lists, posting, reopening
' and deletion, with one public method for each. Every method takes the same path: it calls
' connection.OpenConn, builds a StoredProcedure SqlCommand on the shared connection.conn with
' named parameters, and then either fills a new DataTable through a SqlDataAdapter or runs
' ExecuteNonQuery. Each Finally block closes connection.conn, so no method leaves it open for the
' next call. Exceptions are rethrown, so the Boolean methods either return True or raise.
Imports System.Data.SqlClient

Public Class PurchaseDao
    ''' <summary>
    ''' Returns the rows purchase_select gives for one invoice. The table is created before the Try,
    ''' so a procedure that returns no rows still hands the caller a table rather than Nothing.
    ''' </summary>
    Public Function getPurchase(invoice As String) As DataTable
        Dim result As New DataTable
        Try
            ' Opening inside the Try means a failure to open still runs the Finally, which calls
            ' Close on connection.conn.
            connection.OpenConn()

            Dim cmd As New SqlCommand("purchase_select", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@invoice", invoice)

            Dim sda As New SqlDataAdapter
            sda.SelectCommand = cmd

            ' SqlDataAdapter.Fill leaves a connection that was already open still open, so the
            ' Close in Finally is what releases it here.
            sda.Fill(result)
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs after success and after an exception alike, so each call opens and closes the
            ' connection on its own.
            connection.conn.Close()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Same read pattern as getPurchase, but it calls purchaseitemselect to fetch the line rows for
    ''' the given invoice.
    ''' </summary>
    Public Function getPurchaseItems(invoice As String) As DataTable
        Dim result As New DataTable
        Try
            connection.OpenConn()

            Dim cmd As New SqlCommand("purchaseitemselect", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@invoice", invoice)

            Dim sda As New SqlDataAdapter
            sda.SelectCommand = cmd

            sda.Fill(result)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Inserts a purchase header. The invoice and delivery dates arrive as strings, and
    ''' AddWithValue sends them as text, so the database does the conversion to a date. The three
    ''' Double discounts are sent as floating-point values.
    ''' </summary>
    Public Function savePurchaseHead(invoice As String, invdate As String, spcode As String, spname As String, terms As String,
                                     salesMan As String, billTo As String, deliveryDate As String, remarks As String, userId As String,
                                     discount1 As Double, discount2 As Double, discount3 As Double) As Boolean
        Dim result As Boolean = False
        Try
            connection.OpenConn()

            Dim cmd As New SqlCommand("PURCHASES_ADD", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@INVOICE", invoice)
            cmd.Parameters.AddWithValue("@INVDATE", invdate)
            cmd.Parameters.AddWithValue("@SPCODE", spcode)
            cmd.Parameters.AddWithValue("@SPNAME", spname)
            cmd.Parameters.AddWithValue("@TERMS", terms)
            cmd.Parameters.AddWithValue("@SALESMAN", salesMan)
            cmd.Parameters.AddWithValue("@BILL_TO", billTo)
            cmd.Parameters.AddWithValue("@DELIVERY_DATE", deliveryDate)
            cmd.Parameters.AddWithValue("@REMARKS", remarks)
            ' userId fills both CREATED_BY and MODIFIED_BY, so a new header starts with the same
            ' creator and last modifier.
            cmd.Parameters.AddWithValue("@CREATED_BY", userId)
            cmd.Parameters.AddWithValue("@MODIFIED_BY", userId)
            cmd.Parameters.AddWithValue("@DISCOUNT1", discount1)
            cmd.Parameters.AddWithValue("@DISCOUNT2", discount2)
            cmd.Parameters.AddWithValue("@DISCOUNT3", discount3)

            cmd.ExecuteNonQuery()

            ' Set only after ExecuteNonQuery returns, and the affected-row count is ignored, so
            ' True does not show that a row was written.
            result = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Takes the same arguments as savePurchaseHead but calls PURCHASES_UPDATE and sends no
    ''' CREATED_BY, so the stored creator is not passed in again.
    ''' </summary>
    Public Function updatePurchaseHead(invoice As String, invdate As String, spcode As String, spname As String, terms As String,
                                     salesMan As String, billTo As String, deliveryDate As String, remarks As String, userId As String,
                                     discount1 As Double, discount2 As Double, discount3 As Double) As Boolean
        Dim result As Boolean = False
        Try
            connection.OpenConn()

            Dim cmd As New SqlCommand("PURCHASES_UPDATE", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@INVOICE", invoice)
            cmd.Parameters.AddWithValue("@INVDATE", invdate)
            cmd.Parameters.AddWithValue("@SPCODE", spcode)
            cmd.Parameters.AddWithValue("@SPNAME", spname)
            cmd.Parameters.AddWithValue("@TERMS", terms)
            cmd.Parameters.AddWithValue("@SALESMAN", salesMan)
            cmd.Parameters.AddWithValue("@BILL_TO", billTo)
            cmd.Parameters.AddWithValue("@DELIVERY_DATE", deliveryDate)
            cmd.Parameters.AddWithValue("@REMARKS", remarks)
            cmd.Parameters.AddWithValue("@MODIFIED_BY", userId)
            cmd.Parameters.AddWithValue("@DISCOUNT1", discount1)
            cmd.Parameters.AddWithValue("@DISCOUNT2", discount2)
            cmd.Parameters.AddWithValue("@DISCOUNT3", discount3)

            cmd.ExecuteNonQuery()

            result = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Sends only the invoice and no line number, so this method cannot target a single line.
    ''' </summary>
    Public Function deletePurchaseItem(invoice As String) As Boolean
        Dim result As Boolean = False

        Try
            connection.OpenConn()

            Dim cmd As New SqlCommand("PURCHASES_ITEM_DELETE", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@INVOICE", invoice)

            cmd.ExecuteNonQuery()

            result = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Sends one line item per call, with num as its line number. Cost, total, the discounts and
    ''' net are passed exactly as the caller computed them; nothing is derived here.
    ''' </summary>
    Public Function savePurchaseItem(invoice As String, num As Integer, cse As Integer, pcs As Integer, pcode As String, pName As String, mFull As String,
                                     mLoose As String, costLoose As Double, costFull As Double, qtyLoose As Integer, umUse As String, costUse As Double, total As Double,
                                     discount1 As Double, discount2 As Double, discount3 As Double, net As Double) As Boolean
        Dim result As Boolean = False

        Try
            connection.OpenConn()

            Dim cmd As New SqlCommand("PURCHASES_ITEM_ADD", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@INVOICE", invoice)
            cmd.Parameters.AddWithValue("@NUM", num)
            ' The cse argument is sent as the @CASE parameter.
            cmd.Parameters.AddWithValue("@CASE", cse)
            cmd.Parameters.AddWithValue("@PCS", pcs)
            cmd.Parameters.AddWithValue("@PCODE", pcode)
            cmd.Parameters.AddWithValue("@PNAME", pName)
            cmd.Parameters.AddWithValue("@M_FL", mFull)
            cmd.Parameters.AddWithValue("@M_LS", mLoose)
            cmd.Parameters.AddWithValue("@COST_LS", costLoose)
            cmd.Parameters.AddWithValue("@COST_FL", costFull)
            cmd.Parameters.AddWithValue("@QTYLOOSE", qtyLoose)
            cmd.Parameters.AddWithValue("@UM_USE", umUse)
            cmd.Parameters.AddWithValue("@COST_USE", costUse)
            cmd.Parameters.AddWithValue("@TOT_UC", total)
            cmd.Parameters.AddWithValue("@DISCOUNT1", discount1)
            cmd.Parameters.AddWithValue("@DISCOUNT2", discount2)
            cmd.Parameters.AddWithValue("@DISCOUNT3", discount3)
            ' net is stored as given and is not checked here against total and the three
            ' discounts.
            cmd.Parameters.AddWithValue("@NET", net)

            cmd.ExecuteNonQuery()

            result = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Takes no filter and returns whatever PURCHASES_LIST_SELECT yields as a DataTable.
    ''' </summary>
    Public Function getPurchaseList() As DataTable
        Dim result As New DataTable
        Try
            connection.OpenConn()

            Dim cmd As New SqlCommand("PURCHASES_LIST_SELECT", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim sda As New SqlDataAdapter
            sda.SelectCommand = cmd

            sda.Fill(result)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Same as getPurchaseList but calls PURCHASES_LIST_POSTED_SELECT.
    ''' </summary>
    Public Function getPostedPurchaseList() As DataTable
        Dim result As New DataTable
        Try
            connection.OpenConn()

            Dim cmd As New SqlCommand("PURCHASES_LIST_POSTED_SELECT", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim sda As New SqlDataAdapter
            sda.SelectCommand = cmd

            sda.Fill(result)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' checkedBy and approvedBy come from the caller, but the posting user always comes from
    ''' Globals.UserId, so the current session user is recorded.
    ''' </summary>
    Public Function postPurchase(invoice As String, checkedBy As String, approvedBy As String, postRemarks As String) As Boolean
        Dim result As Boolean = False

        Try
            connection.OpenConn()

            Dim cmd As New SqlCommand("PURCHASES_POST", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@INVOICE", invoice)
            cmd.Parameters.AddWithValue("@CHECKED_BY", checkedBy)
            cmd.Parameters.AddWithValue("@APPROVED_BY", approvedBy)
            cmd.Parameters.AddWithValue("@POST_REMARKS", postRemarks)
            cmd.Parameters.AddWithValue("@POSTED_BY", Globals.UserId)

            cmd.ExecuteNonQuery()

            result = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' The modifier comes from Globals.UserId rather than from an argument.
    ''' </summary>
    Public Function reopenPurchase(invoice As String) As Boolean
        Dim result As Boolean = False

        Try
            connection.OpenConn()

            Dim cmd As New SqlCommand("PURCHASES_REOPEN", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@INVOICE", invoice)
            cmd.Parameters.AddWithValue("@MODIFIED_BY", Globals.UserId)

            cmd.ExecuteNonQuery()

            result = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Identifies the purchase by invoice alone and returns True once PURCHASES_DELETE runs without
    ''' an exception.
    ''' </summary>
    Public Function deletePurchase(invoice As String) As Boolean
        Dim result As Boolean = False

        Try
            connection.OpenConn()

            Dim cmd As New SqlCommand("PURCHASES_DELETE", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@INVOICE", invoice)

            cmd.ExecuteNonQuery()

            result = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try

        Return result
    End Function
End Class
