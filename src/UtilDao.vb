''' <summary>
''' Reads the current date and time from the database server's clock, returning Nothing when no row
''' comes back.
''' </summary>
Public Class UtilDao
    Inherits BaseDao

    Public Function getServerDate() As DateTime
        Dim sql As Object = "SELECT GETDATE() AS 'CURRENT_DATE'"
        Dim dt As DataTable = queryRawSql(sql)
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0)("CURRENT_DATE")
        End If
        Return Nothing
    End Function

End Class
