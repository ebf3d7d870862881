''' <summary>
''' Deletes remittance records and reads their date, mixing raw SQL text built with escaped values
''' and a stored-procedure call through the BaseDao helpers executeRawSql, executeSP and
''' queryRawSql.
''' </summary>
Public Class RemittanceDao
    Inherits BaseDao

    Public Sub delete(rrNo As String)
        executeRawSql("DELETE FROM RR WHERE RRNO = '" & escapeSql(rrNo) & "'")
    End Sub

    Public Sub deleteSinglePayment(rrNo As String, invoice As String, num As Integer)
        Dim params As New Dictionary(Of String, Object)
        params.Add("@RRNO", rrNo)
        params.Add("@INVOICE", invoice)
        params.Add("@NUM", num)

        executeSP("RR_VOID", params)
    End Sub

    Public Function getRRDate(rrNo As String) As Date
        Dim query = "SELECT RRDATE FROM RR WHERE RRNO = '" & escapeSql(rrNo) & "'"
        Dim result As DataTable = queryRawSql(query)

        ' With no matching row, Return Nothing yields Date.MinValue; with several rows, only the
        ' first is read.
        If result.Rows.Count > 0 Then
            Return result.Rows(0)("RRDATE")
        End If

        Return Nothing
    End Function

    Private Shared Function escapeSql(value As String) As String
        Return Replace(value, "'", "''")
    End Function
End Class
