' Reads and writes payment terms through stored procedures on the shared connection. Terms can be
' fetched by code or by numeric id, listed, created, updated or deleted by id, and looked up for a
' customer code. Each command-based method opens the connection, runs one procedure and closes it
' in Finally. Save and update also pass their command to DaoUtil.addAuditUserFieldsOnParameters
' before it runs, while delete sends only the id. getTermsExclude instead goes through a BaseDao
' query helper.
Imports System.Data.SqlClient
Public Class TermsDao
    ''' <summary>
    ''' Terms have two lookup keys: this method sends a code, and getTermsById sends the integer id.
    ''' Each returns an empty DataTable when its procedure yields no rows.
    ''' </summary>
    Public Function getTerms(ByVal code As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("TERMS_SELECT_BY_CODE", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@code", code)
            da.SelectCommand = cmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function
    Public Function getTermsById(ByVal id As Integer) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("TERMS_SELECT_BY_ID", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@id", id)
            da.SelectCommand = cmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' saveTerms takes no id, while updateTerms and deleteTerms address a row by id.
    ''' </summary>
    Public Function saveTerms(ByVal code As String, ByVal description As String, ByVal days As Integer) As Boolean
        Dim cmd As SqlCommand
        Dim logStatus As Boolean = False
        Try
            connection.OpenConn()
            cmd = New SqlCommand("TERMS_SAVE", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@CODE", code)
            cmd.Parameters.AddWithValue("@DESCRIPTION", description)
            ' days is already an Integer, so Convert.ToInt32 passes it through unchanged and
            ' AddWithValue sends an int.
            cmd.Parameters.AddWithValue("@DAYS", Convert.ToInt32(days))
            ' The helper receives the finished command before ExecuteNonQuery, so anything it adds
            ' is part of the call. It gets True here and False in updateTerms.
            DaoUtil.addAuditUserFieldsOnParameters(cmd, True)
            cmd.ExecuteNonQuery()
            logStatus = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return logStatus
    End Function
    ''' <summary>
    ''' Takes the id as the key, and the code travels as one of the values sent alongside
    ''' description and days.
    ''' </summary>
    Public Function updateTerms(ByVal id As Integer,  ByVal code As String, ByVal description As String, ByVal days As Integer) As Boolean
        Dim cmd As SqlCommand
        Dim logStatus As Boolean = False
        Try
            connection.OpenConn()
            cmd = New SqlCommand("TERMS_UPDATE", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@ID", id)
            cmd.Parameters.AddWithValue("@CODE", code)
            cmd.Parameters.AddWithValue("@DESCRIPTION", description)
            cmd.Parameters.AddWithValue("@DAYS", Convert.ToInt32(days))
            DaoUtil.addAuditUserFieldsOnParameters(cmd, False)
            cmd.ExecuteNonQuery()
            logStatus = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return logStatus
    End Function
    ''' <summary>
    ''' Only the id is sent, so what happens to anything still referring to these terms is left to
    ''' TERMS_DELETE.
    ''' </summary>
    Public Function deleteTerms(ByVal id As Integer) As Boolean
        Dim cmd As SqlCommand
        Dim logStatus As Boolean = False
        Try
            connection.OpenConn()
            cmd = New SqlCommand("TERMS_DELETE", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@ID", id)
            cmd.ExecuteNonQuery()
            logStatus = True
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return logStatus
    End Function
    Public Function getAllTerms() As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("TERMS_SELECT_ALL", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            da.SelectCommand = cmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function
    Public Function getCustomerTerms(ByVal code As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Dim cmd As SqlCommand
        Try
            connection.OpenConn()
            cmd = New SqlCommand("TERMS_CUSTOMER", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@CUSTCODE", code)
            da.SelectCommand = cmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Unlike the rest of the class, this creates a new BaseDao and lets its querySP run
    ''' TERMS_EXCLUDE, so connection handling and errors follow that helper.
    ''' </summary>
    Public Function getTermsExclude() As DataTable
        Dim bDao As New BaseDao
        Return bDao.querySP("TERMS_EXCLUDE")
    End Function
End Class
