' Loads the rows the selectsiproduct stored procedure returns for one product code into a
' DataTable, opening the shared connection first and closing it whether or not the query fails.
Imports System.Data.SqlClient

Public Class ProductInvoiceDao

    Function getSIProduct(ByVal pcode As String) As DataTable
        Dim tbl As New DataTable
        Dim sqlComm As SqlCommand
        Dim da As New SqlDataAdapter
        Try
            OpenConn()
            sqlComm = New SqlCommand("selectsiproduct", conn)
            sqlComm.CommandType = 4
            sqlComm.Parameters.AddWithValue("@pcode", pcode)
            da.SelectCommand = sqlComm
            da.Fill(tbl)
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try

        Return tbl
    End Function


End Class
