''' <summary>
''' Offers a choice between posting and posting with printing, then closes itself and passes the
''' chosen action to frmCollection.
''' </summary>
Public Class frmCSPost
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RPost.CheckedChanged

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' If neither option is checked, nothing runs and the dialog stays open.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If RPost.Checked Then
            Me.Close()
            frmCollection.PostINV()

        ElseIf RPostPrint.Checked Then
            Me.Close()
            frmCollection.PosPrint()
        End If
    End Sub

    Private Sub frmCSPost_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub
End Class
