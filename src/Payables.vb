' Loads payable, purchase and disbursement report data into DataTables by running reporting stored
' procedures on the shared conn. Every method takes the same path: open conn, build a
' stored-procedure command, bind the parameters, fill a new DataTable through a SqlDataAdapter,
' and close conn in Finally. Errors reach the caller. When a procedure returns no rows, the caller
' gets an empty table rather than Nothing.
Imports System.Data.SqlClient

Public Class Payables

    Public Function getAllPayables(cutoff As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As SqlCommand
        Dim adapter As New SqlDataAdapter
        Try
            connection.OpenConn()
            cmd = New SqlCommand("RPT_SUPPLIER_ACCOUNT_PAYABLE_ALL", conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' Convert.ToDateTime parses the text with the current culture, so an unparsable cutoff
            ' throws FormatException before any query runs. A Nothing cutoff becomes
            ' DateTime.MinValue.
            cmd.Parameters.AddWithValue("@cutoff", Convert.ToDateTime(cutoff))
            adapter.SelectCommand = cmd
            adapter.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return dt
    End Function

    Public Function getAllPayablesCompany(cutoff As String, companyId As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As SqlCommand
        Dim adapter As New SqlDataAdapter
        Try
            connection.OpenConn()
            cmd = New SqlCommand("RPT_SUPPLIER_ACCOUNT_PAYABLE", conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' Unlike getAllPayables, cutoff is bound here as the raw string, not as a DateTime.
            cmd.Parameters.AddWithValue("@cutoff", cutoff)
            cmd.Parameters.AddWithValue("@FINANCIAL_COMPANY_ID", companyId)
            adapter.SelectCommand = cmd
            adapter.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return dt
    End Function

    Public Function getPurchases(dateFrom As String, dateTo As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As SqlCommand
        Dim adapter As New SqlDataAdapter
        Try
            connection.OpenConn()
            cmd = New SqlCommand("RPT_SUPPLIER_PURCHASE_SUMMARY", conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' Both bounds are parsed the same way as the cutoff above. Nothing here checks that
            ' dateFrom falls on or before dateTo.
            cmd.Parameters.AddWithValue("@DATE1", Convert.ToDateTime(dateFrom))
            cmd.Parameters.AddWithValue("@DATE2", Convert.ToDateTime(dateTo))
            adapter.SelectCommand = cmd
            adapter.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return dt
    End Function

    Public Function getDisbursement(dateFrom As String, dateTo As String, bankCode As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As SqlCommand
        Dim adapter As New SqlDataAdapter
        Try
            connection.OpenConn()
            cmd = New SqlCommand("RPT_DISBURSEMENT", conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@DATE1", Convert.ToDateTime(dateFrom))
            cmd.Parameters.AddWithValue("@DATE2", Convert.ToDateTime(dateTo))
            cmd.Parameters.AddWithValue("@BANK_CODE", bankCode)
            ' The current UserName goes to the procedure along with the date range and the bank
            ' code.
            cmd.Parameters.AddWithValue("@USER", UserName)
            adapter.SelectCommand = cmd
            adapter.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return dt
    End Function

End Class
