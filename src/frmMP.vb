''' <summary>
''' One mode of payment, new (txtNO enabled) or edited (txtNO locked); frmMPview fills it and
''' reloads its list when it is active again. Once saved, the code stays locked.
''' </summary>
Public Class frmMP

    Private Sub frmMP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If txtNO.Text.Trim = "" Then
            MsgBox("Code is required", MsgBoxStyle.Exclamation)
            txtNO.Focus()
        ElseIf txtDescript.Text.Trim = "" Then
            MsgBox("Description is required", MsgBoxStyle.Exclamation)
            txtDescript.Focus()
        ElseIf txtNO.Enabled And recordexist(txtNO.Text.ToUpper.Trim, "PAYMENT_MODE", "MPNO") Then
            MsgBox("Mode of payment code already is used", MsgBoxStyle.Exclamation)
        Else
            Try
                Dim dao As New BaseDao
                dao.executeSP(If(txtNO.Enabled, "MPADD", "MPUPDATE"), New Dictionary(Of String, Object) From {
                    {"@MPNO", txtNO.Text.ToUpper.Trim}, {"@DESCRIPT", txtDescript.Text.ToUpper.Trim}, {"@USERID", UserId}, {"@USERNAME", UserName}})
                MsgBox("Mode of payment saved", MsgBoxStyle.Information)
                txtNO.Enabled = False
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
