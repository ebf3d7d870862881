' Moves an order invoice through approval by calling one stored procedure per step: request,
' approve or disapprove. Each method opens the shared conn, binds the invoice and the current
' UserId, runs the procedure without reading results, and closes conn in Finally. The three
' methods differ only in the procedure name.
Imports System.Data.SqlClient

Public Class OrderDao

    Public Sub requestForApproval(invoice As String)
        Try
            ' OpenConn has to run before the command executes on conn. The Finally block closes
            ' conn even when ExecuteNonQuery throws, so a failed request leaves no open connection
            ' behind.
            connection.OpenConn()
            Dim command As New SqlCommand("ORDER_REQUEST_FOR_APPROVAL", conn)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.AddWithValue("@INVOICE", invoice)
            command.Parameters.AddWithValue("@USERID", UserId)
            command.ExecuteNonQuery()
        Catch ex As Exception
            ' The error goes back to the caller unchanged in type, and Finally still runs before
            ' it leaves the method.
            Throw ex
        Finally
            conn.Close()
        End Try
    End Sub

    Public Sub approveInvoice(invoice As String)
        Try
            connection.OpenConn()
            Dim command As New SqlCommand("ORDER_APPROVED_FOR_INVOICE", conn)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.AddWithValue("@INVOICE", invoice)
            command.Parameters.AddWithValue("@USERID", UserId)
            command.ExecuteNonQuery()
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
    End Sub

    Public Sub disApproveInvoice(invoice As String)
        Try
            connection.OpenConn()
            Dim command As New SqlCommand("ORDER_DISAPPROVED_FOR_INVOICE", conn)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.AddWithValue("@INVOICE", invoice)
            command.Parameters.AddWithValue("@USERID", UserId)
            command.ExecuteNonQuery()
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
    End Sub

End Class
