' Reads chart-of-account data in three ways: one account by ID through its own parameterized
' command, the active accounts with their type and class names, and the GL account linked to a
' bank code. The last two go through the queryRawSql method of a BaseDao instance.
Imports System.Data.SqlClient

Public Class ChartAccountDao

    Dim dao As New BaseDao

    Public Function getChartOfAccount(code As String) As DataTable
        ' @ID is bound as a parameter below, so the code is never spliced into the SQL text.
        Dim sql = "SELECT ID, NAME FROM GL_CHART_ACCOUNT WHERE ID = @ID"

        Dim dt As New DataTable
        Dim adapter As New SqlDataAdapter

        Try
            connection.OpenConn()

            Dim command As New SqlCommand(sql, connection.conn)
            command.Parameters.AddWithValue("@ID", code)

            adapter.SelectCommand = command
            adapter.Fill(dt)

        Catch ex As Exception
            Throw ex
        Finally
            connection.conn.Close()

        End Try

        Return dt

    End Function
    Public Function getActiveChartOfAccoutList() As DataTable
        ' The LEFT JOINs keep accounts that have no matching type or class, and those rows show
        ' NULL in TYPE or CLASS.
        Dim sql = "SELECT 	A.ID AS [CODE]," +
        "	A.NAME AS [NAME], A.DESCRIPTION AS [DESCRIPTION], B.NAME AS [TYPE],	C.NAME AS [CLASS] " +
        " FROM GL_CHART_ACCOUNT A " +
        "LEFT JOIN GL_CHART_ACCOUNT_TYPE B ON A.TYPE_ID = B.ID " +
        "LEFT JOIN GL_CHART_ACCOUNT_CLASS C ON A.CLASS_ID = C.ID " +
        "WHERE(ACTIVE = 1) " +
        "ORDER BY A.ID"

        Return dao.queryRawSql(sql)

    End Function

    Public Function getBankAccount(bankId As String) As DataTable
        ' Because of the inner join, a bank code with no linked account returns no rows, as does
        ' one whose account is inactive or deleted. Quotes in bankId are doubled inside the
        ' literal.
        Dim sql = "SELECT B.ID ,B.NAME ,B.DESCRIPTION  ,B.PRINT_DISPLAY " +
            " FROM BANK A " +
            " JOIN GL_CHART_ACCOUNT B ON A.ACCOUNT_ID = B.ID " +
            " WHERE A.CODE = '" & Replace(bankId, "'", "''") & "' " +
            " AND B.ACTIVE = 1 " +
            " AND B.[DELETED] IS NULL"

        Return dao.queryRawSql(sql)


    End Function

End Class
