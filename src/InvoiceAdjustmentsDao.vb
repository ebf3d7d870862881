''' <summary>
''' Deletes every INVOICE_ADJ row with the given number through the inherited executeRawSql,
''' doubling any single quotes.
''' </summary>
Public Class InvoiceAdjustmentsDao
    Inherits BaseDao

    Public Sub delete(invAdjNo As String)
        Dim sql As String = "DELETE FROM INVOICE_ADJ " +
            "WHERE INVADJNO = '" & Replace(invAdjNo, "'", "''") & "'"

        executeRawSql(sql)

    End Sub

End Class
