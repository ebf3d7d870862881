' Reads report metadata: the parameter lists for a report id, and a report's id from its code.
' Errors are not rethrown but shown in a message box, so callers get an empty table or 0 and
' cannot tell a failure from missing data. The command, adapter and dataset are shared fields
' declared outside this class and are replaced on each call.
Imports System.Data.SqlClient

Public Class ReportDao
    Function getReportParameters(ByVal reportId As Integer) As DataTable
        Dim dt = New DataTable()
        Try
            conn.Open()
            SQLCommand = New SqlCommand("GET_REPORT_PARAMETERS", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@REPORT_ID", reportId)
            DA = New SqlDataAdapter()
            DA.SelectCommand = SQLCommand
            DS = New DataSet()
            DA.Fill(DS, "items")
            dt = DS.Tables("items")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try

        Return dt
    End Function
    Function getReportParametersDesc(ByVal reportId As Integer) As DataTable
        Dim dt = New DataTable()
        Try
            conn.Open()
            SQLCommand = New SqlCommand("GET_REPORT_PARAMETERS_DESC", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@REPORT_ID", reportId)
            DA = New SqlDataAdapter()
            DA.SelectCommand = SQLCommand
            DS = New DataSet()
            DA.Fill(DS, "items")
            dt = DS.Tables("items")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
        Return dt
    End Function

    Function getReportId(ByVal code As String) As Integer
        Dim id As Integer
        Try
            conn.Open()
            ' TOP 1 picks a single row when several reports share a code. With no match,
            ' ExecuteScalar returns Nothing, which leaves id at 0.
            SQLCommand = New SqlCommand("SELECT TOP 1 ID FROM REPORTS WHERE CODE = @CODE", conn)
            SQLCommand.Parameters.AddWithValue("@CODE", If(code, String.Empty))
            id = SQLCommand.ExecuteScalar
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
        Return id
    End Function

End Class
