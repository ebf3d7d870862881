' Reads receiving data for a purchase book through a stored procedure, and updates a receiving
' header with SQL text built by concatenation. The read uses connection.conn directly and closes
' it in Finally. The update goes through executeRawSql inherited from BaseDao. escapeSql doubles
' single quotes in the text values placed inside quoted literals.
Imports System.Data.SqlClient

Public Class ReceivingDao
    Inherits BaseDao

    Public Function getReceivingPurchaseBook(purchaseBookNumber As String, receivingNumber As String) As DataTable
        Dim result As New DataTable
        Dim sda As New SqlDataAdapter

        Try
            connection.OpenConn()

            Dim cmd As New SqlCommand("RECEIVING_SELECT_PURCHASE_BOOK", connection.conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@PURCHASE_BOOK_NUMBER", purchaseBookNumber)
            cmd.Parameters.AddWithValue("@RECEIVING_NUMBER", receivingNumber)

            sda.SelectCommand = cmd
            sda.Fill(result)
        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()
        End Try

        Return result
    End Function

    Public Function updateReceivingScanHeader(invoice As String, spCode As String, spName As String, address As String, term As String, sono As String,
                                              sodate As Date, pono As String, extDoc As String, receivingType As String, location As String) As Boolean
        Dim result As Boolean = False
        ' Formats the date with a fixed layout of four-digit year, month and day joined by
        ' hyphens, rather than the current culture's default layout.
        Dim sodateStr As String = sodate.ToString("yyyy-MM-dd")

        ' Each text value goes through escapeSql before it is wrapped in quotes. UPDATE_DATE uses
        ' the server clock through GETDATE().
        Dim query = "UPDATE RECEIVING SET SPCODE = '" & escapeSql(spCode) & "', SPNAME = '" & escapeSql(spName) & "', ADDRESS = '" & escapeSql(address) & "', 
                TERM = '" & escapeSql(term) & "', SONO = '" & escapeSql(sono) & "', SODATE = '" & sodateStr & "', PONO = '" & escapeSql(pono) & "', EXTDOCNO = '" & escapeSql(extDoc) & "', 
                UPDATE_USERID = '" & Globals.UserId & "', UPDATE_USERNAME = '" & escapeSql(Globals.UserName) & "', UPDATE_DATE = GETDATE(),
                LOCATION = '" & escapeSql(location) & "' WHERE INVOICE = '" & escapeSql(invoice) & "'"

        executeRawSql(query)
        ' Reached only if executeRawSql returns normally; any exception it raises propagates to
        ' the caller.
        result = True

        Return result
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value stays inside its literal; for example, it's becomes
    ''' it''s.
    ''' </summary>
    Private Shared Function escapeSql(value As String) As String
        Return Replace(value, "'", "''")
    End Function
End Class
