''' <summary>
''' Collects a cancellation reason for a disbursement. On load, the reason combo box is filled from
''' VoucherCancelReasonDao. The confirm button passes the selected reason's CODE to the default
''' frmAccDisbursement instance's cancelPayment and then closes, while Button1 closes without
''' cancelling.
''' </summary>
Public Class frmCancelDisbursement
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub frmCancelDisbursement_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadReasons()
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

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        With frmAccDisbursement
            ' SelectedValue yields the CODE field because loadReasons sets it as the ValueMember.
            .cancelPayment(cboReason.SelectedValue)
        End With
        Me.Close()
    End Sub
End Class
