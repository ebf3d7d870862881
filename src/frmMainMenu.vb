''' <summary>
''' When the form loads inside frmMain, it fills the grid Data with every MAINMENU row, ordered by
''' IDNO. It uses the shared conn, SQLCommand, DA and DS, and any error is shown tagged ":LoadItem".
''' </summary>
Public Class frmMainMenu
    Private Sub frmMainMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        LoadItem()
    End Sub

    Private Sub LoadItem()

        Try
            OpenConn()

            SQLCommand = New SqlClient.SqlCommand("select * from MAINMENU ORDER BY IDNO", conn)
            DA = New SqlClient.SqlDataAdapter
            DA.SelectCommand = SQLCommand
            DS = New DataSet
            DA.Fill(DS, "item")
            ' The grid binds to the "item" table that Fill just created in DS.
            Data.DataSource = DS.Tables("item")
            conn.Close()
            DA.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString & " :LoadItem")

        End Try
    End Sub

    Private Sub Data_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellContentClick

    End Sub
End Class
