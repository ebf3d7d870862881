''' <summary>
''' Tests that DateUtil.sameDate ignores the time of day but not the calendar day.
''' </summary>
Public Class DateUtilTests
    <Fact>
    Public Sub SameDateIgnoresTimeButNotDay()
        Assert.True(DateUtil.sameDate(New Date(2026, 12, 15, 8, 0, 0), New Date(2026, 12, 15, 23, 59, 0)))
        Assert.False(DateUtil.sameDate(New Date(2026, 12, 15, 23, 59, 0), New Date(2026, 12, 16, 0, 0, 0)))
    End Sub
End Class
