' Loads the full result of the AGENTSEARCH stored procedure into a new DataTable, opening the
' connection through OpenConn and closing it in Finally whether the fill succeeds or throws.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Public Class AgentDao
    Public Function getAgentList() As DataTable
        Dim dt As New DataTable
        Dim sCmd As SqlCommand
        Dim da As New SqlDataAdapter
        Try
            Call OpenConn()
            sCmd = New SqlCommand("AGENTSEARCH", conn)
            sCmd.CommandType = CommandType.StoredProcedure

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
