''' <summary>
''' Cancelled check vouchers with their reason, remarks and approver.
''' </summary>
Public Class frmVoucherListCancel
    Private Sub frmVoucherListCancel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        loadList()
    End Sub

    ''' <summary>
    ''' Rebinds the grid to a fresh list from VoucherDao.getVoucherListCancel, so both the form load
    ''' and Button1 show the current cancellations.
    ''' </summary>
    Friend Sub loadList()
        Dim dao As New VoucherDao
        Data.DataSource = dao.getVoucherListCancel
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        loadList()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
