Public Class StartTests
    Public Sub New()
        TestDb.Init()
    End Sub

    <Fact>
    Public Sub LoadShowsTheMenusOfTheSignedInUserAndAButtonShowsItsTree()
        Dim main = SyvaNex.My.MyProject.Forms.frmMain
        main.Show()
        Application.DoEvents()
        Assert.Equal("ADMIN", main.txtuserid.Text)
        Assert.Equal("SYVANEX", main.txtDB.Text)
        Assert.Equal("MAIN COMPANY", main.lblCom.Text)
        For Each b In {main.Button1, main.Button2, main.Button3, main.Button4, main.Button5, main.Button6, main.Button7, main.Button8}
            Assert.True(b.Visible, b.Name)
        Next
        main.Button3.PerformClick()
        Assert.True(main.tree1.Visible)
        Assert.False(main.Tree4.Visible)
    End Sub

    <Fact>
    Public Sub ServerDateComesBackFromTheServer()
        Dim serverDate As DateTime = New UtilDao().getServerDate()
        Assert.True(Math.Abs((serverDate - Now).TotalMinutes) < 5)
    End Sub

    <Fact>
    Public Sub AccessGrantsAndRefusesByTheUsersGroup()
        Assert.True(Access("ADMIN", "20018", "NEW"))
        Assert.True(Access("CLERK", "20001", "list"))
        Assert.False(Access("CLERK", "20018", "NEW"))
        Assert.False(Access("NOBODY", "20001", "list"))
    End Sub

    <Fact>
    Public Sub AFailingStatementReachesTheCallerWithTheServersMessage()
        Dim ex = Assert.ThrowsAny(Of Data.SqlClient.SqlException)(Sub() Call New BaseDao().executeRawSql("UPDATE NO_SUCH_TABLE SET X = 1"))
        Assert.Contains("NO_SUCH_TABLE", ex.Message.ToUpper())
        Assert.True(New BaseDao().queryRawSql("SELECT USERID FROM USERS WHERE USERID = 'ADMIN'").Rows.Count = 1)
    End Sub
End Class
