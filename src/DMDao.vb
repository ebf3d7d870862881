' Runs two stored procedures against a connection and transaction the caller supplies: one posts
' an invoice with its check, approval, remark and discount values plus the current user's id and
' name from Globals, the other reopens an invoice. Neither method opens, commits or closes
' anything, so the caller owns the unit of work and must pass the transaction already begun on
' that connection.
Option Strict On
Public Class DMDao

    Public Function postDM(sqlConnection As SqlClient.SqlConnection, tran As SqlClient.SqlTransaction, invoice As String, checkBy As String, approveBy As String, hRemark As String, discount As Double) As Boolean
        Dim result As Boolean = False
        Dim sqlComm As SqlClient.SqlCommand
        Try
            sqlComm = New SqlClient.SqlCommand("DM_POST", sqlConnection, tran)
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.Parameters.AddWithValue("@INVOICE", invoice)
            sqlComm.Parameters.AddWithValue("@CHECKBY", checkBy)
            sqlComm.Parameters.AddWithValue("@APPROVEBY", approveBy)
            sqlComm.Parameters.AddWithValue("@HREMARK", hRemark)
            sqlComm.Parameters.AddWithValue("@USERID", Globals.UserId)
            sqlComm.Parameters.AddWithValue("@USERNAME", Globals.UserName)
            sqlComm.Parameters.AddWithValue("@DISCOUNT", discount)
            sqlComm.ExecuteNonQuery()
            ' Reached only when the procedure ran without error; any exception is rethrown, so
            ' callers see True or an exception, never False.
            result = True
        Catch ex As Exception
            Throw ex
        Finally
        End Try
        Return result
    End Function

    Public Function reopenDM(sqlConnection As SqlClient.SqlConnection, sqlTransaction As SqlClient.SqlTransaction, invoice As String) As Boolean
        Dim result As Boolean = False
        Dim sqlComm As SqlClient.SqlCommand
        Try
            sqlComm = New SqlClient.SqlCommand("DM_REOPEN", sqlConnection, sqlTransaction)
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.Parameters.AddWithValue("@INVOICE", invoice)
            sqlComm.ExecuteNonQuery()
            result = True
        Catch ex As Exception
            Throw ex
        Finally
        End Try
        Return result
    End Function
End Class
