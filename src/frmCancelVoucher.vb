''' <summary>
''' Gathers what cancelling a voucher needs. On load it fills a reason list and a list of ADMIN
''' users as approvers. The confirm button sends the reason code, the remarks and the chosen
''' approver's USERID to frmVoucher.cancelVoucher, then closes.
''' </summary>
Public Class frmCancelVoucher
    Private Sub frmCancelVoucher_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadReasons()
        loadAPprovers()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub loadReasons()
        Dim rDao As New VoucherCancelReasonDao
        Dim list = rDao.getAllCancelReason

        With cboReason
            .DataSource = list
            .DisplayMember = "DESCRIPTION"
            .ValueMember = "CODE"
        End With
    End Sub

    Private Sub loadAPprovers()
        Dim rDao As New UserDao
        ' Only users fetched for the ADMIN type are offered as approvers.
        Dim list = rDao.getUsersByType("ADMIN")

        With cboUser
            .DataSource = list
            .DisplayMember = "USERNAME"
            .ValueMember = "USERID"
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        With frmVoucher
            .cancelVoucher(cboReason.SelectedValue, txtRemarks.Text.Trim.ToUpper, cboUser.SelectedValue)
        End With
        Me.Close()
    End Sub
End Class
