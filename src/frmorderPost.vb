''' <summary>
''' A posted invoice, read only: Enter on an invoice number in txtNo shows its header and items
''' (frmOrderPostView opens it the same way), and Print prints it.
''' </summary>
Public Class frmorderPost
    Private Sub frmorderPost_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        ' Enter loads only when the box holds more than blanks; Escape closes the form whatever
        ' the box holds.
        If e.KeyCode = Keys.Enter And txtNo.Text.Trim <> "" Then
            LoadInvoice()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Sub LoadInvoice()
        Try
            txtDate.Text = ""
            txtCustomer.Text = ""
            txtStatus.Text = ""
            txtAgent.Text = ""
            txtTerm.Text = ""
            txtNet.Text = ""
            data.DataSource = Nothing
            If recordIsPosted(txtNo.Text.ToUpper.Trim, "SI_HEAD", "INVOICE", "POSTED", "1") = False Then
                MsgBox("Posted invoice not found", vbExclamation)
                txtNo.SelectAll()
                Exit Sub
            End If
            Dim dao As New BaseDao
            Dim p As New Dictionary(Of String, Object)
            p.Add("@INVOICE", txtNo.Text.ToUpper.Trim)
            ' Only the first row is read; an empty result throws here, and the Catch shows the
            ' message with the fields already blank.
            With dao.querySP("INVOICE_VIEW_HEAD", p).Rows(0)
                txtNo.Text = .Item("INVOICE")
                txtDate.Text = Format(.Item("INVDATE"), "MM/dd/yyyy")
                txtCustomer.Text = .Item("CUSTCODE") & " " & .Item("CUSTNAME")
                txtStatus.Text = .Item("STATUS").ToString
                txtAgent.Text = .Item("SMCODE").ToString
                txtTerm.Text = .Item("TERM").ToString
                txtNet.Text = Format(.Item("NETSALE"), "#,##0.00")
            End With
            data.DataSource = dao.querySP("INVOICE_VIEW_ITEM", p)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' txtStatus is filled only by a successful LoadInvoice, so an empty status means no
        ' invoice is loaded, even when txtNo holds text.
        If txtStatus.Text = "" Then
            MsgBox("Invoice no. is required", vbExclamation)
            txtNo.Focus()
        Else
            Dim report As New ReportUtil
            Dim params As New Dictionary(Of String, Object)
            params.Add("INVOICE", txtNo.Text.Trim)
            ' A new viewer that is never shown serves only as Generate's target, so the invoice
            ' goes straight to printToPrinter.
            report.Generate("Invoice", params, New CrystalDecisions.Windows.Forms.CrystalReportViewer)
            report.printToPrinter()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
