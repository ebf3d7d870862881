Public Class frmTermsList

    Private Sub frmTermsList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        LoadList()
    End Sub

    ''' <summary>
    ''' Reads the terms again each time the list comes back to the front, so terms saved on the
    ''' terms screen meanwhile show.
    ''' </summary>
    Private Sub frmTermsList_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        LoadList()
    End Sub

    Sub LoadList()
        Try
            Data.DataSource = New TermsDao().getAllTerms()
        Catch ex As Exception
            MsgBox("Error loading terms. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the chosen terms on the terms screen and closes the list.
    ''' </summary>
    Sub LoadSelected()
        If Data.CurrentRow Is Nothing Then Exit Sub
        With frmTerms
            .loadFromList(Data("ID", Data.CurrentRow.Index).Value)
            .Visible = True
            .BringToFront()
        End With
        Me.Close()
    End Sub

    Private Sub Data_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellDoubleClick
        If e.RowIndex >= 0 Then LoadSelected()
    End Sub

    Private Sub Data_KeyDown(sender As Object, e As KeyEventArgs) Handles Data.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            LoadSelected()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        LoadSelected()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
