Imports System.Data.SqlClient
''' <summary>
''' The audit log (LOGS): who did what to which reference, and when (the server's date).
''' </summary>
Public Class LogsDao

    ''' <summary>Writes one log entry on its own connection.</summary>
    Public Sub addLog(ByVal moduleName As String, ByVal reference As String, ByVal message As String)
        Try
            connection.OpenConn()
            addLog(connection.conn, Nothing, moduleName, reference, message)
        Finally
            connection.conn.Close()
        End Try
    End Sub

    ''' <summary>Writes one log entry inside the caller's transaction; the caller commits or rolls back.</summary>
    Public Sub addLog(ByVal mConn As SqlConnection, ByVal tran As SqlTransaction, ByVal moduleName As String, ByVal reference As String, ByVal message As String)
        Dim command As New SqlCommand("LOGS_ADD", mConn, tran)
        command.CommandType = CommandType.StoredProcedure
        command.Parameters.AddWithValue("@MODULE", moduleName)
        command.Parameters.AddWithValue("@REFERENCE", reference)
        command.Parameters.AddWithValue("@MESSAGE", message)
        command.Parameters.AddWithValue("@USERID", Globals.UserId)
        command.ExecuteNonQuery()
    End Sub

    ''' <summary>True when any entry was logged for the reference.</summary>
    Public Function haveLogs(ByVal reference As String) As Boolean
        Dim params As New Dictionary(Of String, Object)
        params.Add("@REFERENCE", reference)
        Return New BaseDao().querySP("LOGS_SELECT", params).Rows.Count > 0
    End Function
End Class
