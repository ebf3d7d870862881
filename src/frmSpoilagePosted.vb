''' <summary>
''' A posted spoilage, read only: type its number and press Enter.
''' </summary>
Public Class frmSpoilagePosted
    Dim dao As New BaseDao

    Private Sub frmSpoilagePosted_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter Then loadSpoilage()
    End Sub

    ''' <summary>The posted spoilage in txtNo; an unposted number shows none.</summary>
    Public Sub loadSpoilage()
        Dim posted As Boolean = recordIsPosted(no(), "SPOILAGE", "INVOICE", "POSTED", "1")
        If no() <> "" And Not posted Then MsgBox("No posted spoilage # " & no(), MsgBoxStyle.Exclamation)
        Dim key As String = If(posted, no(), "")
        Dim head As DataTable = dao.querySP("SPOILAGE_HEAD", New Dictionary(Of String, Object) From {{"@INVOICE", key}})
        txtInfo.Text = ""
        If head.Rows.Count > 0 Then
            With head.Rows(0)
                txtInfo.Text = "Form " & .Item("FORMNO") & " / prepared by " & .Item("PREPAREDBY") & " / received by " & .Item("RECEIVEBY") &
                    " / " & Format(.Item("SPOILAGEDATE"), "MM/dd/yyyy")
            End With
        End If
        data.DataSource = dao.querySP("SPOILAGE_ITEMS", New Dictionary(Of String, Object) From {{"@INVOICE", key}})
        txtTotal.Text = StockItems.total(data)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
