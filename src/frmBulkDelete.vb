' Deletes invoices in bulk from a tab-separated text file chosen by the user, removing each listed
' invoice from acc_master_invoice, ls_head, si_head and si_item. Browsing stores the chosen path
' in txtPath and in connection.AccessFile; the delete button then reads txtPath.Text, so the path
' can also be typed by hand. The delete loop uses the shared conn and SQLCommand, reopening the
' connection through OpenConn for every line.
Imports System.IO

Public Class frmBulkDelete

    Private Sub frmBulkDelete_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        BrowseFile()
    End Sub

    Private Sub BrowseFile()
        Try
            Dim lb As New OpenFileDialog() With {.InitialDirectory = "c:\", .Filter = "text file (*.txt)| *.txt", .FilterIndex = 2}

            If lb.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtPath.Text = lb.FileName
                ' The path is also kept in the shared connection module for other code to read.
                connection.AccessFile = txtPath.Text
            End If


        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ReadFile()
    End Sub

    Private Sub ReadFile()

        Try
            Dim mystring As String
            Dim myarray() As String


            Using sr As StreamReader = New StreamReader(txtPath.Text)

                ' Lines are handled one at a time until the stream ends; an exception on any line
                ' jumps to the Catch, so earlier lines stay deleted and later lines are skipped.
                While sr.Peek() >= 0

                    mystring = sr.ReadLine()
                    ' Only the first tab-separated field is used. For example, " inv01 \tx" gives
                    ' "INV01" after ToUpper and Trim, and a line with no tab uses the whole line.
                    myarray = mystring.Split(vbTab)
                    OpenConn()

                    ' Each of the four deletes runs on its own with the same invoice key; no
                    ' transaction groups them.
                    SQLCommand = New SqlClient.SqlCommand("delete from acc_master_invoice where invoice= @invoice", conn)
                    SQLCommand.Parameters.AddWithValue("@invoice", myarray(0).ToString.ToUpper.Trim)
                    SQLCommand.ExecuteNonQuery()


                    SQLCommand = New SqlClient.SqlCommand("delete from ls_head where invoice = @invoice", conn)
                    SQLCommand.Parameters.AddWithValue("@invoice", myarray(0).ToString.ToUpper.Trim)
                    SQLCommand.ExecuteNonQuery()

                    SQLCommand = New SqlClient.SqlCommand("delete from si_head where invoice= @invoice", conn)
                    SQLCommand.Parameters.AddWithValue("@invoice", myarray(0).ToString.ToUpper.Trim)
                    SQLCommand.ExecuteNonQuery()


                    SQLCommand = New SqlClient.SqlCommand("delete from si_item where invoice= @invoice", conn)
                    SQLCommand.Parameters.AddWithValue("@invoice", myarray(0).ToString.ToUpper.Trim)
                    SQLCommand.ExecuteNonQuery()
                    ' Closed after every line, because OpenConn opens it again at the top of the
                    ' next pass.
                    conn.Close()

                End While


            End Using

            MsgBox("Invoice deleted!")

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
End Class
