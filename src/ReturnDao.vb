' Fetches an invoice's return items by passing invoiceNo as @invoice to selectreturnitem through
' the inherited querySP.
Imports System.Data.SqlClient

Public Class ReturnDao
    Inherits BaseDao

    Public Function getItems(invoiceNo As String) As DataTable

        Dim param As New Dictionary(Of String, Object)

        param.Add("@invoice", invoiceNo)

        Return querySP("selectreturnitem", param)

    End Function

End Class
