''' <summary>
''' Request for payment of a posted voucher not yet signed (REQUEST_FOR_PAYMENT template).
''' </summary>
Public Class frmRequestForPayment
    ''' <summary>
    ''' Kept for the life of the form, so Print sends to the printer whatever report Generate last
    ''' put in CR.
    ''' </summary>
    Dim rptUtil As New ReportUtil

    Private Sub frmRequestForPayment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
        With cboVoucher
            ' Only vouchers with status POSTED are listed, and REFERENCE_NO is both what the list
            ' shows and the value later passed as the VOUCHER parameter.
            .DataSource = New VoucherDao().getVoucherListStatus("POSTED")
            .DisplayMember = "REFERENCE_NO"
            .ValueMember = "REFERENCE_NO"
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' SelectedValue is Nothing when no posted voucher exists, so the report is never generated
        ' without a voucher.
        If cboVoucher.SelectedValue Is Nothing Then
            MsgBox("No posted voucher to request payment for", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim params As New Dictionary(Of String, Object)
        params.Add("VOUCHER", cboVoucher.SelectedValue)
        rptUtil.Generate("REQUEST_FOR_PAYMENT", params, CR)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        rptUtil.printToPrinter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
