''' <summary>
''' Deletes STOCK_CHECK rows for a reference through the inherited executeRawSql, doubling single
''' quotes inside the literal.
''' </summary>
Public Class StockCheckDao
    Inherits BaseDao

    Public Sub delete(reference As String)
        executeRawSql("DELETE FROM STOCK_CHECK WHERE REFERENCE = '" & Replace(reference, "'", "''") & "'")
    End Sub
End Class
