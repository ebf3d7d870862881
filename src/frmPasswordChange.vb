''' <summary>
''' Changes the product password that frmPassword asks for before it opens the product screen.
''' </summary>
Public Class frmPasswordChange

    Private Sub frmPasswordChange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim dao As New ProductDao2
            ' The stored password is fetched on each click and compared with the untrimmed text,
            ' before the new pair is checked.
            If txtOld.Text <> dao.getProductPassword() Then
                MsgBox("Invalid old password", MsgBoxStyle.Exclamation)
                txtOld.Focus()
            ElseIf txtNew.Text <> txtConfirm.Text Then
                MsgBox("New password and confirmation do not match", MsgBoxStyle.Exclamation)
                txtConfirm.Focus()
            Else
                ' The password is written only after both checks pass. No length or blank check is
                ' made, so an empty matching pair is saved as given.
                dao.updateProductPassword(txtNew.Text)
                MsgBox("Product password changed")
                ' The boxes are cleared only on success. After a refusal they keep their text so
                ' the user can correct it.
                txtOld.Text = ""
                txtNew.Text = ""
                txtConfirm.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
