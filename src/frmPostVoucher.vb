''' <summary>
''' Lets the user choose a checker from the ADMIN users and an approver from the MANAGER users, add
''' remarks, and hand these to frmVoucher to post, with or without printing. Both combo boxes are
''' filled on load and show USERNAME, while SelectedValue returns USERID, so frmVoucher receives
''' user IDs rather than names. Button1 closes the form without posting.
''' </summary>
Public Class frmPostVoucher
    Private Sub frmPostVoucher_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadChecker()
        loadApprover()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub loadChecker()
        Dim udao As New UserDao
        Dim d As Object = udao.getUsersByType("ADMIN")
        With cboCheck
            .DataSource = d
            .DisplayMember = "USERNAME"
            .ValueMember = "USERID"
        End With
    End Sub

    Private Sub loadApprover()
        Dim udao As New UserDao
        Dim d As Object = udao.getUsersByType("MANAGER")
        With cboApprove
            .DataSource = d
            .DisplayMember = "USERNAME"
            .ValueMember = "USERID"
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
        With frmVoucher
            ' Remarks are trimmed and upper-cased before they are passed.
            .post(cboCheck.SelectedValue, cboApprove.SelectedValue, txtRemarks.Text.Trim.ToUpper)
        End With
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
        With frmVoucher
            ' This takes the same arguments as post but calls postPrint.
            .postPrint(cboCheck.SelectedValue, cboApprove.SelectedValue, txtRemarks.Text.Trim.ToUpper)
        End With
    End Sub
End Class
