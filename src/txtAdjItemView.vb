Imports System.Data.SqlClient
''' <summary>
''' The adjustment items (ADJ) that collection, remittance and memo lines use, listed as
''' frmAdjType lists their types.
''' </summary>
Public Class txtAdjItemView
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads on every activation, so switching back to this MDI child refreshes the grid.
    ''' </summary>
    Private Sub txtAdjItemView_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        LoadItem()
    End Sub

    Private Sub txtAdjItemView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        LoadItem()
    End Sub

    ''' <summary>
    ''' Runs ADJSELECTSEARCH with no parameters on the shared conn that OpenConn opens; Finally
    ''' closes it even after an error, which is shown in a message box and leaves the grid as it
    ''' was.
    ''' </summary>
    Sub LoadItem()
        Try
            OpenConn()
            Dim command As New SqlCommand("ADJSELECTSEARCH", conn)
            command.CommandType = CommandType.StoredProcedure
            Dim adapter As New SqlDataAdapter(command)
            Dim table As New DataTable
            adapter.Fill(table)
            dataadj.DataSource = table
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub
End Class
