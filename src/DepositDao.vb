' Reads and writes deposit records (a header and its numbered detail lines) and the RR check rows
' not yet tied to any deposit, which are the ones a deposit can take. Lookups go through
' queryWithParameter, which opens the shared connection, fills a table and closes it. Add and
' update both funnel into persist, which writes the header and rewrites every detail line inside
' one transaction. Post, reopen and delete pass the reference to the inherited executeSP.
Option Strict Off

Public Class DepositDao
    Inherits BaseDao
    Public Sub New()
    End Sub

    Public Function getDepositHeader(ByVal ref As String) As DataTable
        Dim sql = "SELECT * FROM DEPOSIT WHERE REFERENCE = @REFERENCE "
        Return queryWithParameter(sql, "@REFERENCE", If(ref, ""))
    End Function

    Public Function getDepositItems(ByVal reference As String) As DataTable
        Dim dictionary As New Dictionary(Of String, Object)()
        dictionary.Add("@PARAM", reference)
        Return querySP("DEPOSIT_DETAILS", dictionary)
    End Function

    ''' <summary>
    ''' Groups by check, so several RR rows for the same check come back as one row with their
    ''' summed amount, and skips rows already carrying a deposit reference.
    ''' </summary>
    Public Function getCheck(ByVal check As String) As DataTable
        Dim sql = "SELECT CHECKNO, BANK_CODE, BRANCH, CHECKDATE AS CHECK_DATE, SUM(AMOUNT) AS AMOUNT " _
             & " FROM RR WHERE  BANK_CODE IS NOT NULL AND CHECKNO = @CHECKNO AND (DEPOSIT_REFERENCE IS NULL OR DEPOSIT_REFERENCE = '') " _
             & " GROUP BY CHECKNO, BANK_CODE, BRANCH, CHECKDATE "
        Return queryWithParameter(sql, "@CHECKNO", If(check, ""))
    End Function

    ''' <summary>
    ''' Lists each check not yet assigned to a deposit whose check date is on or before the deposit
    ''' date; RR rows of 500 and 250 on check 1001 yield one row of 750. The SELECT column is a bit
    ''' fixed at 0, so every row starts as False.
    ''' </summary>
    Public Function listCheckByDepositDate(ByVal depositDate As Date) As DataTable
        Dim sql = "SELECT CAST(0 AS bit) as [SELECT], CHECKNO, CHECKDATE AS CHECK_DATE, BANK_CODE, BRANCH, SUM(AMOUNT) AS AMOUNT " _
             & " FROM RR WHERE BANK_CODE IS NOT NULL AND " _
             & " (CHECKNO IS NOT NULL AND CHECKNO != '') AND (DEPOSIT_REFERENCE IS NULL OR DEPOSIT_REFERENCE = '') " _
             & " AND CHECKDATE <= @DEPOSIT_DATE GROUP BY CHECKNO, CHECKDATE, BANK_CODE, BRANCH "
        Return queryWithParameter(sql, "@DEPOSIT_DATE", depositDate)
    End Function

    ''' <summary>
    ''' Opens the shared connection for one parameterised query and closes it in Finally, so the
    ''' connection is closed whether or not Fill succeeds.
    ''' </summary>
    Private Function queryWithParameter(ByVal sql As String, ByVal name As String, ByVal value As Object) As DataTable
        Dim dt As New DataTable
        Try
            connection.OpenConn()
            Dim sqlCommand As New SqlClient.SqlCommand(sql, connection.conn)
            sqlCommand.Parameters.AddWithValue(name, value)
            Dim adapter As New SqlClient.SqlDataAdapter(sqlCommand)
            adapter.Fill(dt)
        Finally
            connection.conn.Close()
        End Try
        Return dt
    End Function

    Public Sub add(ByVal reference As String, ByVal transDate As Date, ByVal depositDate As Date, ByVal depositBank As String, ByVal remarks As String, ByVal depositForm As String, ByVal itemTable As DataTable)
        Me.persist(reference, transDate, depositDate, depositBank, remarks, depositForm, itemTable, "DEPOSIT_ADD")
    End Sub

    Public Sub update(ByVal reference As String, ByVal transDate As Date, ByVal depositDate As Date, ByVal depositBank As String, ByVal remarks As String, ByVal depositForm As String, ByVal itemTable As DataTable)
        Me.persist(reference, transDate, depositDate, depositBank, remarks, depositForm, itemTable, "DEPOSIT_UPDATE")
    End Sub

    ''' <summary>
    ''' The header procedure runs first, then the detail lines, and only then the commit, so a
    ''' failure in any line rolls back the header too and the deposit is not left half-written.
    ''' </summary>
    Private Sub persist(ByVal reference As String, ByVal transDate As Date, ByVal depositDate As Date, ByVal depositBank As String, ByVal remarks As String, ByVal depositForm As String, ByVal itemTable As DataTable, ByVal sp As String)
        Dim tran As SqlClient.SqlTransaction = Nothing
        Try
            connection.OpenConn()
            tran = connection.conn.BeginTransaction()
            Dim sqlCmd = New SqlClient.SqlCommand(sp, connection.conn, tran)
            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.Parameters.AddWithValue("@REFERENCE", reference)
            sqlCmd.Parameters.AddWithValue("@TRANSACTION_DATE", transDate)
            sqlCmd.Parameters.AddWithValue("@DEPOSIT_DATE", depositDate)
            sqlCmd.Parameters.AddWithValue("@DEPOSIT_BANK_CODE", depositBank)
            sqlCmd.Parameters.AddWithValue("@REMARKS", remarks)
            sqlCmd.Parameters.AddWithValue("@USERID", Globals.UserId)
            ' A missing form is sent as an empty string rather than a null parameter value.
            If depositForm Is Nothing Then
                depositForm = ""
            End If
            sqlCmd.Parameters.AddWithValue("@DEPOSIT_FORM", depositForm)
            sqlCmd.ExecuteNonQuery()
            Me.addDepositItems(reference, itemTable, connection.conn, tran)
            tran.Commit()
        Catch ex As Exception
            ' SqlTransaction.Connection becomes Nothing once the transaction has completed, so
            ' rollback is attempted only while it is still pending.
            If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then
                tran.Rollback()
            End If
            Throw ex
        Finally
            connection.conn.Close()
        End Try
    End Sub

    Private Sub addDepositItems(ByVal reference As String, ByVal itemTable As DataTable, ByVal sqlConn As SqlClient.SqlConnection, ByVal sqlTrans As SqlClient.SqlTransaction)
        Dim sqlComm = New SqlClient.SqlCommand("DELETE FROM DEPOSIT_DETAIL WHERE REFERENCE = @REFERENCE", sqlConn, sqlTrans)
        sqlComm.Parameters.AddWithValue("@REFERENCE", If(reference, ""))
        sqlComm.ExecuteNonQuery()
        Dim num = 1
        For Each row As DataRow In itemTable.Rows
            sqlComm = New SqlClient.SqlCommand("DEPOSIT_DETAIL_ADD", sqlConn, sqlTrans)
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.Parameters.AddWithValue("@REFERENCE", reference)
            sqlComm.Parameters.AddWithValue("@NUM", num)
            sqlComm.Parameters.AddWithValue("@BANK_CODE", row("BANK_CODE"))
            sqlComm.Parameters.AddWithValue("@BRANCH", row("BRANCH"))
            sqlComm.Parameters.AddWithValue("@CHECK_NUMBER", row("CHECK_NUMBER"))
            sqlComm.Parameters.AddWithValue("@CHECK_DATE", row("CHECK_DATE"))
            sqlComm.Parameters.AddWithValue("@AMOUNT", row("AMOUNT"))
            sqlComm.Parameters.AddWithValue("@REMARKS", row("REMARKS"))
            sqlComm.ExecuteNonQuery()
            num = num + 1
        Next
    End Sub

    Public Sub postDeposit(ByVal reference As String)
        Dim dictionary As New Dictionary(Of String, Object)()
        dictionary.Add("@REFERENCE", reference)
        dictionary.Add("@USERID", Globals.UserId)
        Me.executeSP("DEPOSIT_POST", dictionary)
    End Sub

    Public Sub reopenDeposit(ByVal reference As String)
        Dim dictionary As New Dictionary(Of String, Object)()
        dictionary.Add("@REFERENCE", reference)
        dictionary.Add("@USERID", Globals.UserId)
        Me.executeSP("DEPOSIT_REOPEN", dictionary)
    End Sub

    Public Sub deleteDeposit(ByVal reference As String)
        Dim dictionary As New Dictionary(Of String, Object)()
        dictionary.Add("@REFERENCE", reference)
        Me.executeSP("DEPOSIT_DELETE", dictionary)
    End Sub

    ''' <summary>
    ''' Returns Nothing both when no deposit matches and when its form column is NULL; otherwise
    ''' returns the stored string.
    ''' </summary>
    Public Function getDepositForm(ByVal reference As String) As String
        Dim depositForm As String = Nothing
        Dim sql As String = "SELECT A.DEPOSIT_FORM FROM DEPOSIT A WHERE REFERENCE = @REFERENCE "
        Dim dt = queryWithParameter(sql, "@REFERENCE", If(reference, ""))
        If dt.Rows.Count > 0 Then
            If IsDBNull(dt.Rows(0)("DEPOSIT_FORM")) Then
                Return Nothing
            Else
                depositForm = CStr(dt.Rows(0)("DEPOSIT_FORM"))
            End If
        End If
        Return depositForm
    End Function

End Class
