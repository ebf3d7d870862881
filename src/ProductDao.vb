' Writes and reads product records through three stored procedures: product_add, product_update
' and PRODUCT_LIST. Each method opens the connection with connection.OpenConn, runs one command on
' conn, and closes conn in a Finally block, so no method leaves the connection open. The two write
' methods take the same long positional argument list and send each argument to a named procedure
' parameter. They report failure by showing the message and returning False. The list method
' instead lets errors reach the caller.
Imports System.Data.SqlClient
Public Class ProductDao
    ''' <summary>
    ''' Adds a product and returns True only if product_add ran without raising an exception.
    ''' Because arguments are positional and many share the Double type, swapping two of them
    ''' compiles and silently stores values in the wrong columns.
    ''' </summary>
    Public Function insertProduct(spcode As String, spname As String, pcode As String, desc As String, unitUse As String, costuse As Double, qtycase As Double, MFl As String, costFL As Double, qtyloose As Double, MLs As String, Costloose As Double, sm1 As Double, scheme1 As Double, lsch1 As Double, sm2 As Double, scheme2 As Double, lsch2 As Double, sm3 As Double, scheme3 As Double, lsch3 As Double,
                                  sm4 As Double, scheme4 As Double, lsch4 As Double, ccode As String, bcode As String, lock As String, thisUserid As String, thisUsername As String, barcode As String, supplierPcode As String, supplierPname As String, buffer As Double, barcodePcs As String) As Boolean
        Try
            connection.OpenConn()
            ' The command is stored in SQLCommand rather than a local, so it is replaced on every
            ' call to either write method.
            SQLCommand = New SqlCommand("product_add", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@spcode", spcode)
            SQLCommand.Parameters.AddWithValue("@spname", spname)
            SQLCommand.Parameters.AddWithValue("@pcode", pcode)
            SQLCommand.Parameters.AddWithValue("@pname", desc)
            SQLCommand.Parameters.AddWithValue("@unit_use", unitUse)
            SQLCommand.Parameters.AddWithValue("@cost_use", costuse)
            SQLCommand.Parameters.AddWithValue("@qtycase", qtycase)
            SQLCommand.Parameters.AddWithValue("@m_fl", MFl)
            SQLCommand.Parameters.AddWithValue("@cost_fl", costFL)
            SQLCommand.Parameters.AddWithValue("@qtyloose", qtyloose)
            SQLCommand.Parameters.AddWithValue("@m_ls", MLs)
            SQLCommand.Parameters.AddWithValue("@cost_ls", Costloose)
            SQLCommand.Parameters.AddWithValue("@sm1", sm1)
            SQLCommand.Parameters.AddWithValue("@scheme1", scheme1)
            SQLCommand.Parameters.AddWithValue("@lsch1", lsch1)
            SQLCommand.Parameters.AddWithValue("@sm2", sm2)
            SQLCommand.Parameters.AddWithValue("@scheme2", scheme2)
            SQLCommand.Parameters.AddWithValue("@lsch2", lsch2)
            SQLCommand.Parameters.AddWithValue("@sm3", sm3)
            SQLCommand.Parameters.AddWithValue("@scheme3", scheme3)
            SQLCommand.Parameters.AddWithValue("@lsch3", lsch3)
            SQLCommand.Parameters.AddWithValue("@sm4", sm4)
            SQLCommand.Parameters.AddWithValue("@scheme4", scheme4)
            SQLCommand.Parameters.AddWithValue("@lsch4", lsch4)
            SQLCommand.Parameters.AddWithValue("@ccode", ccode)
            SQLCommand.Parameters.AddWithValue("@bcode", bcode)
            ' Passes zero for the six stock-balance parameters, so a newly added product always
            ' starts with these counts at zero. Integer literals make AddWithValue send them as
            ' int, while the Double arguments go as float.
            SQLCommand.Parameters.AddWithValue("@case", 0)
            SQLCommand.Parameters.AddWithValue("@pcs", 0)
            SQLCommand.Parameters.AddWithValue("@balance", 0)
            SQLCommand.Parameters.AddWithValue("@bocase", 0)
            SQLCommand.Parameters.AddWithValue("@bopcs", 0)
            SQLCommand.Parameters.AddWithValue("@bobalance", 0)
            SQLCommand.Parameters.AddWithValue("@lockna", lock)
            SQLCommand.Parameters.AddWithValue("@UserID", thisUserid)
            SQLCommand.Parameters.AddWithValue("@UserName", thisUsername)
            SQLCommand.Parameters.AddWithValue("@BARCODE", barcode)
            SQLCommand.Parameters.AddWithValue("@SUPPLIER_PCODE", supplierPcode)
            SQLCommand.Parameters.AddWithValue("@SUPPLIER_PNAME", supplierPname)
            SQLCommand.Parameters.AddWithValue("@BUFFER_CASE", buffer)
            SQLCommand.Parameters.AddWithValue("@BARCODE_PCS", barcodePcs)

            ' The affected-row count is discarded, so success means only that no exception was
            ' raised.
            SQLCommand.ExecuteNonQuery()


        Catch ex As Exception
            ' The exception is shown to the user and then swallowed, so callers see only the False
            ' result and no exception detail.
            MsgBox(ex.Message.ToString)
            Return False
        Finally
            ' Finally runs even after the Return False in Catch, so the connection is closed on
            ' success and on failure.
            conn.Close()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Updates a product through product_update using the same argument order as insertProduct.
    ''' Callers that build both calls from one form can therefore share the argument list.
    ''' </summary>
    Public Function updateProduct(spcode As String, spname As String, pcode As String, desc As String, unitUse As String, costuse As Double, qtycase As Double, MFl As String, costFL As Double, qtyloose As Double, MLs As String, Costloose As Double, sm1 As Double, scheme1 As Double, lsch1 As Double, sm2 As Double, scheme2 As Double, lsch2 As Double, sm3 As Double, scheme3 As Double, lsch3 As Double,
                                  sm4 As Double, scheme4 As Double, lsch4 As Double, ccode As String, bcode As String, lock As String, thisUserid As String, thisUsername As String, barcode As String, supplierPcode As String, supplierPname As String, buffer As Double, barcodePcs As String) As Boolean
        Try
            connection.OpenConn()
            SQLCommand = New SqlCommand("product_update", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@spcode", spcode)
            SQLCommand.Parameters.AddWithValue("@spname", spname)
            SQLCommand.Parameters.AddWithValue("@pcode", pcode)
            SQLCommand.Parameters.AddWithValue("@pname", desc)
            SQLCommand.Parameters.AddWithValue("@unit_use", unitUse)
            SQLCommand.Parameters.AddWithValue("@cost_use", costuse)
            SQLCommand.Parameters.AddWithValue("@qtycase", qtycase)
            SQLCommand.Parameters.AddWithValue("@m_fl", MFl)
            SQLCommand.Parameters.AddWithValue("@cost_fl", costFL)
            SQLCommand.Parameters.AddWithValue("@qtyloose", qtyloose)
            SQLCommand.Parameters.AddWithValue("@m_ls", MLs)
            SQLCommand.Parameters.AddWithValue("@cost_ls", Costloose)
            SQLCommand.Parameters.AddWithValue("@sm1", sm1)
            SQLCommand.Parameters.AddWithValue("@scheme1", scheme1)
            SQLCommand.Parameters.AddWithValue("@lsch1", lsch1)
            SQLCommand.Parameters.AddWithValue("@sm2", sm2)
            SQLCommand.Parameters.AddWithValue("@scheme2", scheme2)
            SQLCommand.Parameters.AddWithValue("@lsch2", lsch2)
            SQLCommand.Parameters.AddWithValue("@sm3", sm3)
            SQLCommand.Parameters.AddWithValue("@scheme3", scheme3)
            SQLCommand.Parameters.AddWithValue("@lsch3", lsch3)
            SQLCommand.Parameters.AddWithValue("@sm4", sm4)
            SQLCommand.Parameters.AddWithValue("@scheme4", scheme4)
            SQLCommand.Parameters.AddWithValue("@lsch4", lsch4)
            SQLCommand.Parameters.AddWithValue("@ccode", ccode)
            SQLCommand.Parameters.AddWithValue("@bcode", bcode)
            ' Unlike insertProduct, no stock-balance parameters are sent, so an update cannot
            ' change those counts.
            SQLCommand.Parameters.AddWithValue("@lockna", lock)
            SQLCommand.Parameters.AddWithValue("@UserID", thisUserid)
            SQLCommand.Parameters.AddWithValue("@UserName", thisUsername)
            SQLCommand.Parameters.AddWithValue("@BARCODE", barcode)
            SQLCommand.Parameters.AddWithValue("@SUPPLIER_PCODE", supplierPcode)
            SQLCommand.Parameters.AddWithValue("@SUPPLIER_PNAME", supplierPname)
            SQLCommand.Parameters.AddWithValue("@BUFFER_CASE", buffer)
            SQLCommand.Parameters.AddWithValue("@BARCODE_PCS", barcodePcs)

            ' The row count is ignored here too, so an update whose pcode matches no row still
            ' returns True if the procedure raises no error.
            SQLCommand.ExecuteNonQuery()


        Catch ex As Exception
            ' Failures are handled as in insertProduct: the message is shown, False is returned,
            ' and the Finally block still closes conn.
            MsgBox(ex.Message.ToString)
            Return False
        Finally
            conn.Close()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns every row that PRODUCT_LIST yields in a new DataTable. When the procedure returns no
    ''' rows, the table is still returned empty rather than as Nothing.
    ''' </summary>
    Public Function getProductList() As DataTable
        Dim data As New DataTable
        Dim SQLCmd As SqlCommand
        ' The adapter is given only a SelectCommand, so it is used here solely for reading.
        Dim SQLadapter As New SqlDataAdapter
        Try
            connection.OpenConn()

            SQLCmd = New SqlCommand("PRODUCT_LIST", conn)
            SQLCmd.CommandType = CommandType.StoredProcedure

            SQLadapter.SelectCommand = SQLCmd
            ' Fill builds the table's columns from the result set and adds its rows. Because conn
            ' is already open, Fill does not open or close it itself, so closing is left to the
            ' Finally block.
            SQLadapter.Fill(data)

        Catch ex As Exception
            ' Unlike the write methods, errors are rethrown after the Finally block closes conn,
            ' so callers must catch them.
            Throw ex
        Finally
            conn.Close()
        End Try
        Return data
    End Function


End Class
