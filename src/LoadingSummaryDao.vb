' Runs loading-summary actions on the database. reopenLS runs the LS_REOPEN stored procedure on
' the shared conn, passing the current user's id and name, and DeleteLS removes an LS_HEAD row by
' raw SQL through BaseDao.
Imports System.Data.SqlClient

Public Class LoadingSummaryDao

    Public Function reopenLS(lsNo As String) As Boolean
        Dim success As Boolean = False

        Try
            connection.OpenConn()

            Dim cmd As New SqlCommand("LS_REOPEN", conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@LSNO", lsNo)
            cmd.Parameters.AddWithValue("@USERID", UserId)
            cmd.Parameters.AddWithValue("@USERNAME", UserName)
            cmd.ExecuteNonQuery()
            ' This line runs only when the procedure completes, and any error is rethrown, so
            ' callers see either True or an exception.
            success = True
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try

        Return success
    End Function

    Public Sub DeleteLS(lsno As String)
        Try
            Dim baseDao As New BaseDao()
            ' Doubling single quotes keeps a number such as O'Neil inside the literal as O''Neil.
            ' Rows whose posted is not '0' are left in place.
            baseDao.executeRawSql("delete from LS_HEAD where lsno = '" & Replace(lsno, "'", "''") & "' and posted = '0'")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class
