''' <summary>
''' Tells whether two Date values fall on the same calendar day by comparing only their date parts.
''' </summary>
Public Class DateUtil

    Public Shared Function sameDate(date1 As Date, date2 As Date) As Boolean
        Dim mDate1, mDate2 As Date
        mDate1 = date1.Date
        mDate2 = date2.Date
        Dim result As Integer
        result = Date.Compare(mDate1, mDate2)
        Return result = 0
    End Function
End Class
