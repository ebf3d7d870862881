' Rewrites the header row of a debit memo, found by its invoice number, by building one UPDATE DM
' statement as text and passing it to the inherited executeRawSql. Each string value goes through
' quote before it is placed between single quotes. Dates are written as yyyy-MM-dd literals. The
' audit columns take the current Globals user and the database server's GETDATE().
Imports System.Text

Public Class DebitMemoDao
    Inherits BaseDao

    ''' <summary>
    ''' Doubles each apostrophe so the value stays inside its SQL string literal, so O'Brien becomes
    ''' O''Brien; Nothing is returned unchanged and appends as empty text.
    ''' </summary>
    Private Shared Function quote(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    Public Sub updateHeader(ByVal invoice As String, ByVal dmNo As String, ByVal spcode As String, ByVal spName As String, _
                            ByVal preparedBy As String, ByVal stockFrom As String, ByVal dmDate As Date, ByVal dmType As String, _
                            ByVal pickUpDate As Date, ByVal externalDoc As String)
        Dim sql As New StringBuilder

        sql.Append("UPDATE DM SET ")
        sql.Append("DMNO = '").Append(quote(dmNo)).Append("', ")
        sql.Append("SPCODE = '").Append(quote(spcode)).Append("', ")
        sql.Append("SPNAME = '").Append(quote(spName)).Append("', ")
        sql.Append("PREPAREDBY = '").Append(quote(preparedBy)).Append("', ")
        sql.Append("STOCK_TYPE = '").Append(quote(stockFrom)).Append("', ")
        sql.Append("DMDATE = '").Append(dmDate.ToString("yyyy-MM-dd")).Append("', ")
        sql.Append("DMTYPE = '").Append(quote(dmType)).Append("', ")
        sql.Append("DISPOSEDATE = '").Append(pickUpDate.ToString("yyyy-MM-dd")).Append("', ")
        sql.Append("EXTDOCNO = '").Append(quote(externalDoc)).Append("', ")
        sql.Append("UPDATE_USERID = '").Append(quote(Globals.UserId)).Append("', ")
        sql.Append("UPDATE_USERNAME = '").Append(quote(Globals.UserName)).Append("', ")
        sql.Append("UPDATE_DATE = ").Append("GETDATE() ")
        sql.Append("WHERE INVOICE = '").Append(quote(invoice)).Append("'")

        executeRawSql(sql.ToString)
    End Sub


End Class
