''' <summary>
''' Maps a customer code to its CIS number by reading CUSTCODE from CIS where MULCODE matches; it
''' returns the first row's value, or the initial result when no row matches.
''' </summary>
Public Class CISDao

    Public Function getCISNumber(ByVal customerCode As String) As String
        Dim cisNumber As String = ""

        Dim bDao As New BaseDao
        Dim dt As DataTable = bDao.queryRawSql("SELECT CUSTCODE FROM CIS WHERE MULCODE = '" & Replace(customerCode, "'", "''") & "'")

        If dt.Rows.Count > 0 Then
            cisNumber = dt.Rows(0)("CUSTCODE")
        End If


        Return cisNumber

    End Function

End Class
