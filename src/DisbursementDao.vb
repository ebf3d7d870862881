''' <summary>
''' Stores disbursements as a header plus general-ledger lines and moves them through archive, sign,
''' release, cancel, reopen and delete, logging each change through LogsDao. Adding and updating
''' share persistDisbursement, which looks up the bank account first. Then, in one transaction, it
''' writes the header, replaces the ledger lines for the reference and writes the log entry.
''' Lifecycle actions call a stored procedure through the baseDao field and log afterwards in a
''' separate call. Methods that use the shared connection directly open it themselves and close it
''' in Finally.
''' </summary>
Public Class DisbursementDao
    ''' <summary>
    ''' Lookups and lifecycle procedures go through this instance; persistDisbursement,
    ''' deletePayment and getCheckNumber use the shared connection directly instead.
    ''' </summary>
    Dim baseDao As New BaseDao()
    ''' <summary>
    ''' Two logging calls are used: one taking a connection and transaction, so the entry commits or
    ''' rolls back with the save, and one without, used after the lifecycle procedures.
    ''' </summary>
    Dim logDao As New LogsDao()
    Public Function getDisbursementItems(ByVal reference As String) As DataTable
        Dim dictionary As New Dictionary(Of String, Object)()
        dictionary.Add("@REFERENCE", reference)
        Return baseDao.querySP("ACT_DISBURSEMENT_ITEM", dictionary)
    End Function

    Public Sub addDisbursement(ByVal reference As String, ByVal spcode As String, ByVal spname As String, ByVal transactionDate As DateTime, ByVal bankId As String, ByVal checkDate As DateTime, ByVal note As String, ByVal dt As DataTable, ByVal payable As Double, ByVal checkNumber As String)
        Me.persistDisbursement(reference, spcode, spname, transactionDate, bankId, checkDate, note, dt, "ACT_DISBURSEMENT_ADD", payable, checkNumber, True)
    End Sub

    Public Sub updateDisbursement(ByVal reference As String, ByVal spcode As String, ByVal spname As String, ByVal transactionDate As DateTime, ByVal bankId As String, ByVal checkDate As DateTime, ByVal note As String, ByVal dt As DataTable, ByVal payable As Double, ByVal checkNumber As String)
        Me.persistDisbursement(reference, spcode, spname, transactionDate, bankId, checkDate, note, dt, "ACT_DISBURSEMENT_UPDATE", payable, checkNumber, False)
    End Sub

    ''' <summary>
    ''' newEntry only picks the log wording; the procedure name in sp decides whether the header is
    ''' added or updated. reference must not be Nothing, since the log message calls Trim on it
    ''' after the data is written, and an exception there rolls everything back.
    ''' </summary>
    Private Sub persistDisbursement(ByVal reference As String, ByVal spcode As String, ByVal spname As String, ByVal transactionDate As DateTime, ByVal bankId As String, ByVal checkDate As DateTime, ByVal note As String, ByVal dt As DataTable, ByVal sp As String, ByVal payable As Double, ByVal checkNumber As String, newEntry As Boolean)
        Dim sqlTransaction As SqlClient.SqlTransaction = Nothing
        Try
            ' The bank lookup happens before the connection is opened and outside the transaction;
            ' with no matching account the method throws before anything is written.
            Dim chartAccountDao As New ChartAccountDao()
            Dim bankAccountTable = chartAccountDao.getBankAccount(bankId)
            If bankAccountTable.Rows.Count <= 0 Then
                Throw New Exception("Unable to get bank account title")
            End If
            connection.OpenConn()
            sqlTransaction = connection.conn.BeginTransaction()
            Dim sqlComm = New SqlClient.SqlCommand(sp, connection.conn, sqlTransaction)
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.Parameters.AddWithValue("@REFERENCE", reference)
            sqlComm.Parameters.AddWithValue("@SPCODE", spcode)
            sqlComm.Parameters.AddWithValue("@SPNAME", spname)
            sqlComm.Parameters.AddWithValue("@TRANSACTION_DATE", transactionDate)
            sqlComm.Parameters.AddWithValue("@BANK_ID", bankId)
            sqlComm.Parameters.AddWithValue("@CHECK_DATE", checkDate)
            sqlComm.Parameters.AddWithValue("@NOTE", note)
            sqlComm.Parameters.AddWithValue("@USERID", Globals.UserId)
            sqlComm.Parameters.AddWithValue("@CHECK_NUMBER", checkNumber)
            sqlComm.ExecuteNonQuery()

            Me.addDisbursementItems(reference, transactionDate, dt, connection.conn, sqlTransaction, bankAccountTable, payable)
            If (newEntry) Then
                logDao.addLog(connection.conn, sqlTransaction, "DISBURSEMENT", reference, "Added new disbursement (" & reference.Trim & ")")
            Else
                logDao.addLog(connection.conn, sqlTransaction, "DISBURSEMENT", reference, "Updated disbursement (" & reference.Trim & ")")
            End If
            ' Commit comes after the log insert, so the header, the ledger lines and the log entry
            ' are saved together or not at all.
            sqlTransaction.Commit()
        Catch ex As Exception
            If sqlTransaction IsNot Nothing Then
                sqlTransaction.Rollback()
            End If
            Throw ex
        Finally
            connection.conn.Close()
        End Try
    End Sub

    Private Sub addDisbursementItems(ByVal reference As String, ByVal transactionDate As DateTime, ByVal dt As DataTable, ByVal sqlConn As SqlClient.SqlConnection, ByVal sqlTrans As SqlClient.SqlTransaction, ByVal bankDt As DataTable, ByVal payable As Double)
        Dim sqlComm As SqlClient.SqlCommand
        sqlComm = New SqlClient.SqlCommand("DELETE FROM GL_TRANSACTION WHERE HEADER_ID = @HEADER_ID", sqlConn, sqlTrans)
        sqlComm.Parameters.AddWithValue("@HEADER_ID", If(reference, ""))
        sqlComm.ExecuteNonQuery()
        ' NAME is passed twice, as both the account description and the print description of the
        ' bank line.
        addBankAccountEntry(reference, transactionDate, sqlConn, sqlTrans, payable, bankDt.Rows(0)("ID"), bankDt.Rows(0)("NAME"), bankDt.Rows(0)("NAME"))
        Dim num = 2
        For Each row As DataRow In dt.Rows
            sqlComm = New SqlClient.SqlCommand("GL_TRANSACTION_ADD", sqlConn, sqlTrans)
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.Parameters.AddWithValue("@TRANSACTION_DATE", transactionDate)
            sqlComm.Parameters.AddWithValue("@TRANSACTION_TYPE", "DISBURSEMENT")
            sqlComm.Parameters.AddWithValue("@HEADER_ID", reference)
            sqlComm.Parameters.AddWithValue("@SEQ_NUM", num)
            sqlComm.Parameters.AddWithValue("@ACCOUNT_CODE", row("ACCT CODE"))
            sqlComm.Parameters.AddWithValue("@ACCOUNT_DESCRIPTION", row("DESCRIPTION"))
            sqlComm.Parameters.AddWithValue("@PRINT_DESCRIPTION", row("DESCRIPTION"))
            sqlComm.Parameters.AddWithValue("@DEBIT", row("PAYMENT"))
            sqlComm.Parameters.AddWithValue("@CREDIT", row("RECEIVED"))
            sqlComm.Parameters.AddWithValue("@DOC_NO", row("DOC#"))
            sqlComm.Parameters.AddWithValue("@DOC_NOTE", row("NOTE"))
            sqlComm.Parameters.AddWithValue("@USERID", Globals.UserId)
            sqlComm.ExecuteNonQuery()
            num = num + 1
        Next
    End Sub

    ''' <summary>
    ''' Sequence number 1 is fixed here, which is why the grid rows start at 2; the debit is sent as
    ''' 0 and the document number and note as empty strings.
    ''' </summary>
    Private Sub addBankAccountEntry(ByVal reference As String, ByVal transactionDate As DateTime, ByVal sqlConn As SqlClient.SqlConnection, ByVal sqlTrans As SqlClient.SqlTransaction, ByVal payable As Double, ByVal accountId As String, ByVal accountName As String, ByVal accountPrintName As String)
        Dim sqlComm As New SqlClient.SqlCommand("GL_TRANSACTION_ADD", sqlConn, sqlTrans)
        sqlComm.CommandType = CommandType.StoredProcedure
        sqlComm.Parameters.AddWithValue("@TRANSACTION_DATE", transactionDate)
        sqlComm.Parameters.AddWithValue("@TRANSACTION_TYPE", "DISBURSEMENT")
        sqlComm.Parameters.AddWithValue("@HEADER_ID", reference)
        sqlComm.Parameters.AddWithValue("@SEQ_NUM", 1)
        sqlComm.Parameters.AddWithValue("@ACCOUNT_CODE", accountId)
        sqlComm.Parameters.AddWithValue("@ACCOUNT_DESCRIPTION", accountName)
        sqlComm.Parameters.AddWithValue("@PRINT_DESCRIPTION", accountPrintName)
        sqlComm.Parameters.AddWithValue("@DEBIT", 0)
        sqlComm.Parameters.AddWithValue("@CREDIT", payable)
        sqlComm.Parameters.AddWithValue("@DOC_NO", "")
        sqlComm.Parameters.AddWithValue("@DOC_NOTE", "")
        sqlComm.Parameters.AddWithValue("@USERID", Globals.UserId)
        sqlComm.ExecuteNonQuery()
    End Sub

    Public Function getDisbursementHeader(ByVal reference As String) As DataTable
        Dim dictionary As New Dictionary(Of String, Object)()
        dictionary.Add("@REFERENCE", reference)
        Return baseDao.querySP("ACT_DISBURSEMENT_HEADER", dictionary)
    End Function

    ''' <summary>
    ''' This and the other lifecycle actions write their log entry after executeSP returns, in a
    ''' separate call outside any transaction, so the log insert is not part of the procedure's
    ''' work.
    ''' </summary>
    Public Sub archived(ByVal reference As String)
        Dim dictionary As New Dictionary(Of String, Object)()
        dictionary.Add("@REFERENCE", reference)
        dictionary.Add("@USERID", Globals.UserId)
        baseDao.executeSP("ACT_DISBURSEMENT_ARCHIVED", dictionary)
        logDao.addLog("DISBURSEMENT", reference, "Archived disbursement (" & reference.Trim & ")")
    End Sub

    ''' <summary>
    ''' Runs a direct DELETE on the header table instead of a procedure; the connection is closed
    ''' before logging, and the log is skipped if the delete throws.
    ''' </summary>
    Public Sub deletePayment(ByVal reference As String)
        Try
            connection.OpenConn()
            Dim sqlComm As New SqlClient.SqlCommand("DELETE FROM ACT_DISBURSEMENT WHERE REFERENCE = @REFERENCE", connection.conn)
            sqlComm.Parameters.AddWithValue("@REFERENCE", If(reference, ""))
            sqlComm.ExecuteNonQuery()
        Finally
            connection.conn.Close()
        End Try
        logDao.addLog("DISBURSEMENT", reference, "Delete disbursement (" & reference.Trim & ")")
    End Sub

    Public Sub signPayment(ByVal reference As String, ByVal actualDate As DateTime)
        Dim dictionary As New Dictionary(Of String, Object)()
        dictionary.Add("@REFERENCE", reference)
        dictionary.Add("@USERID", Globals.UserId)
        dictionary.Add("@ACTUAL_DATE", actualDate)
        baseDao.executeSP("ACT_DISBURSEMENT_SIGNED", dictionary)
        logDao.addLog("DISBURSEMENT", reference, "Signed disbursement (" & reference.Trim & ")")
    End Sub

    Public Sub releasePayment(ByVal reference As String, ByVal actualDate As DateTime)
        Dim dictionary As New Dictionary(Of String, Object)()
        dictionary.Add("@REFERENCE", reference)
        dictionary.Add("@USERID", Globals.UserId)
        dictionary.Add("@ACTUAL_DATE", actualDate)
        baseDao.executeSP("ACT_DISBURSEMENT_RELEASED", dictionary)
        logDao.addLog("DISBURSEMENT", reference, "Released disbursement (" & reference.Trim & ")")
    End Sub

    ''' <summary>
    ''' reason goes to the cancel procedure only; the log message records just the reference.
    ''' </summary>
    Public Sub cancelPayment(ByVal reference As String, ByVal reason As String)
        Dim dictionary As New Dictionary(Of String, Object)()
        dictionary.Add("@REFERENCE", reference)
        dictionary.Add("@REASON", reason)
        dictionary.Add("@USERID", Globals.UserId)
        baseDao.executeSP("ACT_DISBURSEMENT_CANCEL", dictionary)
        logDao.addLog("DISBURSEMENT", reference, "Cacelled disbursement (" & reference.Trim & ")")
    End Sub

    Public Sub reopenPayment(ByVal reference As String)
        Dim dictionary As New Dictionary(Of String, Object)()
        dictionary.Add("@REFERENCE", reference)
        dictionary.Add("@USERID", Globals.UserId)
        baseDao.executeSP("ACT_DISBURSEMENT_REOPEN", dictionary)
        logDao.addLog("DISBURSEMENT", reference, "Reopen disbursement (" & reference.Trim & ")")
    End Sub

    Public Function searchUpdateList(ByVal refFrom As String, ByVal refTo As String, ByVal status As String) As DataTable
        Dim dictionary As New Dictionary(Of String, Object)()
        dictionary.Add("@REFERENCE_FROM", refFrom)
        dictionary.Add("@REFERENCE_TO", refTo)
        dictionary.Add("@STATUS", status)
        Return baseDao.querySP("DISBURSEMENT_LIST_UPDATE", dictionary)
    End Function


    ''' <summary>
    ''' Two empty cases differ here: a missing disbursement returns Nothing, while a stored NULL
    ''' check number comes back as an empty string because of ISNULL in the query.
    ''' </summary>
    Function getCheckNumber(ByVal ref As String) As String
        Dim checkNumber As String = Nothing
        Dim dt As New DataTable
        Try
            connection.OpenConn()
            Dim sqlComm As New SqlClient.SqlCommand("SELECT isnull(CHECK_NUMBER,'') as CHECK_NUMBER FROM ACT_DISBURSEMENT WHERE REFERENCE = @REFERENCE", connection.conn)
            sqlComm.Parameters.AddWithValue("@REFERENCE", If(ref, ""))
            Dim adapter As New SqlClient.SqlDataAdapter(sqlComm)
            adapter.Fill(dt)
        Finally
            connection.conn.Close()
        End Try
        If dt.Rows.Count > 0 Then
            checkNumber = CType(dt.Rows(0)(0), String)
        End If
        Return checkNumber
    End Function
End Class
