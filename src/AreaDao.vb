' Returns the distinct PROVINCE values of AREACODE, sorted, as a one-column DataTable; the
' connection is opened by OpenConn, closed in Finally, and any error is rethrown to the caller.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Public Class AreaDao
    Public Function getAllCustomerProvince() As DataTable
        Dim dt As New DataTable
        Dim sCmd As SqlCommand
        Dim da As New SqlDataAdapter
        Try
            Call OpenConn()
            sCmd = New SqlCommand("SELECT DISTINCT PROVINCE AS PROVINCE FROM AREACODE ORDER BY PROVINCE", conn)
            da.SelectCommand = sCmd
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return dt
    End Function

End Class
