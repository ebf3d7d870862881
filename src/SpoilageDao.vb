' Updates the header of a spoilage form matched by invoice, assembling one UPDATE SPOILAGE
' statement the same way the debit memo header update does and handing it to the inherited
' executeRawSql.
Imports System.Text

Public Class SpoilageDao
    Inherits BaseDao

    Private Shared Function quote(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    Public Sub updateHeader(ByVal invoice As String, ByVal formNo As String, _
                            ByVal preparedBy As String, ByVal receiveBy As String, ByVal formDate As Date, _
                            ByVal spoilageDate As Date, ByVal externalDoc As String)
        Dim sql As New StringBuilder

        sql.Append("UPDATE SPOILAGE SET ")
        sql.Append("FORMNO = '").Append(quote(formNo)).Append("', ")
        sql.Append("PREPAREDBY = '").Append(quote(preparedBy)).Append("', ")
        sql.Append("RECEIVEBY = '").Append(quote(receiveBy)).Append("', ")
        ' Only the date part of formDate and spoilageDate is kept, since they are written as
        ' yyyy-MM-dd text and any time of day is dropped.
        sql.Append("FORMDATE = '").Append(formDate.ToString("yyyy-MM-dd")).Append("', ")
        sql.Append("SPOILAGEDATE = '").Append(spoilageDate.ToString("yyyy-MM-dd")).Append("', ")
        sql.Append("EXTDOCNO = '").Append(quote(externalDoc)).Append("', ")
        sql.Append("UPDATE_USERID = '").Append(quote(Globals.UserId)).Append("', ")
        sql.Append("UPDATE_USERNAME = '").Append(quote(Globals.UserName)).Append("', ")
        sql.Append("UPDATE_DATE = ").Append("GETDATE() ")
        ' Every row whose INVOICE equals the given value gets these values, and UPDATE_DATE above
        ' comes from the server's clock rather than the client's.
        sql.Append("WHERE INVOICE = '").Append(quote(invoice)).Append("'")

        executeRawSql(sql.ToString)
    End Sub

End Class
