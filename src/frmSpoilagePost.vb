''' <summary>
''' Posts a saved spoilage: its quantities leave the good stock and the spoilage can no longer change.
''' </summary>
Public Class frmSpoilagePost
    Dim dao As New BaseDao

    Private Sub frmSpoilagePost_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter Then loadSpoilage()
    End Sub

    Public Sub loadSpoilage()
        Dim head As DataTable = dao.querySP("SPOILAGE_HEAD", New Dictionary(Of String, Object) From {{"@INVOICE", no()}})
        txtInfo.Text = ""
        If head.Rows.Count > 0 Then
            With head.Rows(0)
                txtInfo.Text = "Form " & .Item("FORMNO") & " / prepared by " & .Item("PREPAREDBY") & " / received by " & .Item("RECEIVEBY") &
                    " / " & Format(.Item("SPOILAGEDATE"), "MM/dd/yyyy") & If(.Item("POSTED").ToString = "1", " / POSTED", "")
            End With
        End If
        data.DataSource = dao.querySP("SPOILAGE_ITEMS", New Dictionary(Of String, Object) From {{"@INVOICE", no()}})
        txtTotal.Text = StockItems.total(data)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If recordexist(no(), "SPOILAGE", "INVOICE") = False Then
            MsgBox("Spoilage not found, please save the record first", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "SPOILAGE", "INVOICE", "POSTED", "1") Then
            MsgBox("Spoilage # " & no() & " is already posted", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Post spoilage # " & no() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                dao.executeSP("SPOILAGE_POST", New Dictionary(Of String, Object) From {{"@INVOICE", no()}, {"@USERID", UserId}, {"@USERNAME", UserName}})
                MsgBox("Spoilage posted", MsgBoxStyle.Information)
                loadSpoilage()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
