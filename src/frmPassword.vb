''' <summary>
''' The gate of the product screen: the product password (set on the Product Password screen)
''' opens frmProduct; a wrong one is refused.
''' </summary>
Public Class frmPassword

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim dao As New ProductDao2
            If txtPassword.Text = dao.getProductPassword() Then
                Me.Close()
                With frmProduct
                    .Visible = True
                    .BringToFront()
                End With
            Else
                MsgBox("Invalid password", MsgBoxStyle.Exclamation)
                txtPassword.Text = ""
                txtPassword.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub frmPassword_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        txtPassword.Text = ""
    End Sub
End Class
