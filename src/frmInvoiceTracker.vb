''' <summary>
''' Where an invoice stands: Enter on an invoice number lists each step it went through (order,
''' approval, loading, return, collection, remittance, adjustment, balance).
''' </summary>
Public Class frmInvoiceTracker
    Private Sub frmInvoiceTracker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter And txtNo.Text.Trim <> "" Then
            Track()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Sub Track()
        Try
            If recordexist(txtNo.Text.Trim, "SI_HEAD", "INVOICE") = False Then
                MsgBox("Invoice number " & txtNo.Text.Trim & " do not exist", MsgBoxStyle.Exclamation)
                txtNo.SelectAll()
            Else
                Dim p As New Dictionary(Of String, Object)
                p.Add("@INVOICE", txtNo.Text.Trim)
                data.DataSource = New BaseDao().querySP("INVOICE_TRACK", p)
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
