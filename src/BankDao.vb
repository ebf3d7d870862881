' Reads and writes bank records through SQL Server stored procedures: one fetch by code, three
' list queries (all, customer, non-customer) and add, update and delete commands. Every method
' follows the same sequence: call OpenConn, build a SqlCommand on conn, run it, rethrow any
' exception, and close conn in Finally. Query methods return a DataTable created up front, so
' callers get an empty table rather than Nothing when no rows come back. Write methods return True
' once the procedure runs; a failure surfaces as an exception, not as False.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Public Class BankDao
    Public Function getBank(ByVal code As String) As DataTable
        Dim dt As New DataTable
        Dim sCmd As SqlCommand
        Dim da As New SqlDataAdapter
        Try
            Call OpenConn()
            sCmd = New SqlCommand("BANK_SELECT", conn)
            sCmd.CommandType = CommandType.StoredProcedure

            sCmd.Parameters.AddWithValue("@code", code)
            da.SelectCommand = sCmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return dt
    End Function

    Public Function saveBank(ByVal code As String,
                                ByVal name As String,
                                ByVal branch As String,
                                ByVal address As String,
                                ByVal accountId As String,
                                ByVal accountNumber As String,
                                ByVal accountName As String,
                                ByVal depostiForm As String,
                                ByVal depostiForm2 As String,
                                ByVal depostiForm3 As String,
                                ByVal customerBank As Boolean) As Boolean
        ' Starts False but is only returned after ExecuteNonQuery succeeds, because the Catch
        ' rethrows; a caller therefore sees True or an exception.
        Dim result As Boolean = False
        Try
            Call OpenConn()
            Dim sCmd As New SqlCommand("BANK_ADD", conn)

            sCmd.CommandType = CommandType.StoredProcedure
            sCmd.Parameters.AddWithValue("@CODE", code)
            sCmd.Parameters.AddWithValue("@NAME", name)
            sCmd.Parameters.AddWithValue("@BRANCH", branch)
            sCmd.Parameters.AddWithValue("@ADDRESS", address)
            sCmd.Parameters.AddWithValue("@USER", UserId)
            sCmd.Parameters.AddWithValue("@ACCOUNT_ID", accountId)
            sCmd.Parameters.AddWithValue("@ACCOUNT_NUMBER", accountNumber)
            sCmd.Parameters.AddWithValue("@ACCOUNT_NAME", accountName)
            sCmd.Parameters.AddWithValue("@DEPOSIT_FORM", depostiForm)
            sCmd.Parameters.AddWithValue("@DEPOSIT_FORM_2", depostiForm2)
            sCmd.Parameters.AddWithValue("@DEPOSIT_FORM_3", depostiForm3)
            sCmd.Parameters.AddWithValue("@CUSTOMER_BANK", customerBank)
            ' The affected-row count is discarded, so a call that touches zero rows without
            ' raising an error still yields True.
            sCmd.ExecuteNonQuery()
            result = True

        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Same parameter set and flow as saveBank but runs BANK_UPDATE; keep the two parameter lists
    ''' in step when either procedure changes. The row count is ignored here too, so a code that
    ''' matches nothing still returns True unless the procedure raises an error.
    ''' </summary>
    Public Function updateBank(ByVal code As String,
                                ByVal name As String,
                                ByVal branch As String,
                                ByVal address As String,
                                ByVal accountId As String,
                                ByVal accountNumber As String,
                                ByVal accountName As String,
                                ByVal depostiForm As String,
                                ByVal depostiForm2 As String,
                                ByVal depostiForm3 As String,
                                ByVal customerBank As Boolean) As Boolean
        Dim result As Boolean = False
        Try
            Call OpenConn()
            Dim sCmd As New SqlCommand("BANK_UPDATE", conn)

            sCmd.CommandType = CommandType.StoredProcedure
            sCmd.Parameters.AddWithValue("@CODE", code)
            sCmd.Parameters.AddWithValue("@NAME", name)
            sCmd.Parameters.AddWithValue("@BRANCH", branch)
            sCmd.Parameters.AddWithValue("@ADDRESS", address)
            sCmd.Parameters.AddWithValue("@USER", UserId)
            sCmd.Parameters.AddWithValue("@ACCOUNT_ID", accountId)
            sCmd.Parameters.AddWithValue("@ACCOUNT_NUMBER", accountNumber)
            sCmd.Parameters.AddWithValue("@ACCOUNT_NAME", accountName)
            sCmd.Parameters.AddWithValue("@DEPOSIT_FORM", depostiForm)
            sCmd.Parameters.AddWithValue("@DEPOSIT_FORM_2", depostiForm2)
            sCmd.Parameters.AddWithValue("@DEPOSIT_FORM_3", depostiForm3)
            sCmd.Parameters.AddWithValue("@CUSTOMER_BANK", customerBank)
            sCmd.ExecuteNonQuery()
            result = True

        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Deletes by code through BANK_DELETE; True means the call completed without error, not that a
    ''' row existed.
    ''' </summary>
    Public Function deleteBank(ByVal code As String) As Boolean
        Dim result As Boolean = False
        Try
            Call OpenConn()
            Dim sCmd As New SqlCommand("BANK_DELETE", conn)

            sCmd.CommandType = CommandType.StoredProcedure
            sCmd.Parameters.AddWithValue("@CODE", code)
            sCmd.ExecuteNonQuery()
            result = True

        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return result
    End Function


    ''' <summary>
    ''' Lists every row BANK_SELECT_ALL returns; no parameters are sent.
    ''' </summary>
    Public Function getBankList() As DataTable
        Dim dt As New DataTable
        Dim sCmd As SqlCommand
        Dim da As New SqlDataAdapter
        Try
            Call OpenConn()
            sCmd = New SqlCommand("BANK_SELECT_ALL", conn)
            sCmd.CommandType = CommandType.StoredProcedure
            da.SelectCommand = sCmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return dt
    End Function
    Public Function getCustomerBankList() As DataTable
        Dim dt As New DataTable
        Dim sCmd As SqlCommand
        Dim da As New SqlDataAdapter
        Try
            Call OpenConn()
            ' Square brackets are SQL Server identifier quoting, so this names the same procedure
            ' as BANK_SELECT_CUSTOMER written without them.
            sCmd = New SqlCommand("[BANK_SELECT_CUSTOMER]", conn)
            sCmd.CommandType = CommandType.StoredProcedure
            da.SelectCommand = sCmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Counterpart to getCustomerBankList, differing only in the procedure name; which banks count
    ''' as non-customer is decided inside the procedure, not here.
    ''' </summary>
    Public Function getNonCustomerBankList() As DataTable
        Dim dt As New DataTable
        Dim sCmd As SqlCommand
        Dim da As New SqlDataAdapter
        Try
            Call OpenConn()
            sCmd = New SqlCommand("[BANK_SELECT_NON_CUSTOMER]", conn)
            sCmd.CommandType = CommandType.StoredProcedure
            da.SelectCommand = sCmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return dt
    End Function

End Class
