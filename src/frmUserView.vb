''' <summary>
''' The users with their type, group and active flag; the selected user's companies and menus
''' show below.
''' </summary>
Public Class frmUserView
    Private Sub frmUserView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        LoadUsers()
    End Sub

    ''' <summary>
    ''' The grid is bound to the result of the USER_LIST stored procedure; a failure shows the
    ''' message and leaves the grid as it was.
    ''' </summary>
    Private Sub LoadUsers()
        Try
            Dim dao As New BaseDao
            Data.DataSource = dao.querySP("USER_LIST")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Data_SelectionChanged(sender As Object, e As EventArgs) Handles Data.SelectionChanged
        ' Each selection change reloads both lower grids for the current row's USERID. With no
        ' current row, for example an empty list, both grids keep what they showed before.
        If Data.CurrentRow Is Nothing Then Exit Sub
        Dim id As String = Data.CurrentRow.Cells("USERID").Value.ToString
        Try
            DataCompany.DataSource = New CompanyDao().getAllCompanyUser(id)
            DataMenu.DataSource = New UserDao().getUserMenus(id)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
