''' <summary>
''' One invoice, read only: its header and items. The invoice is the one put in txtNo (frmPostedInv
''' and frmBrowseInvoice set it before showing the form), so a new number reloads the form.
''' </summary>
Public Class frmInv
    Private Sub frmInv_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Sub txtNo_TextChanged(sender As Object, e As EventArgs) Handles txtNo.TextChanged
        LoadInvoice()
    End Sub

    Sub LoadInvoice()
        Try
            Dim dao As New BaseDao
            Dim p As New Dictionary(Of String, Object)
            p.Add("@INVOICE", txtNo.Text.Trim)
            Dim head As DataTable = dao.querySP("INVOICE_VIEW_HEAD", p)
            txtDate.Text = ""
            txtCustomer.Text = ""
            txtStatus.Text = ""
            txtAgent.Text = ""
            txtTerm.Text = ""
            txtNet.Text = ""
            If head.Rows.Count > 0 Then
                With head.Rows(0)
                    txtDate.Text = Format(.Item("INVDATE"), "MM/dd/yyyy")
                    txtCustomer.Text = .Item("CUSTCODE").ToString.Trim & " " & .Item("CUSTNAME").ToString.Trim
                    txtStatus.Text = .Item("STATUS").ToString
                    txtAgent.Text = .Item("SMCODE").ToString
                    txtTerm.Text = .Item("TERM").ToString
                    txtNet.Text = Format(.Item("NETSALE"), "#,##0.00")
                End With
            End If
            data.DataSource = dao.querySP("INVOICE_VIEW_ITEM", p)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
