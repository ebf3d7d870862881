''' <summary>
''' Posts a saved purchase order with its checker, approver and remarks (as frmPostVoucher does for
''' vouchers). An order holding an inactive product is not posted.
''' </summary>
Public Class frmPurchasePost
    ''' <summary>
    ''' Set by loadInvoice. Button2 checks, posts and reloads this number, so loadInvoice must run
    ''' before posting.
    ''' </summary>
    Dim invoice As String

    Private Sub frmPurchasePost_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    ''' <summary>
    ''' Clears the remarks and fills the checker list from ADMIN users and the approver list from
    ''' MANAGER users. With ValueMember set, SelectedValue in Button2 yields the USERID.
    ''' </summary>
    Public Sub loadInvoice(ByVal mInvoice As String)
        invoice = mInvoice
        Me.Text = "Post Purchase Order " & invoice
        txtRemarks.Text = ""
        Dim udao As New UserDao
        With cboCheck
            .DataSource = udao.getUsersByType("ADMIN")
            .DisplayMember = "USERNAME"
            .ValueMember = "USERID"
        End With
        With cboApprove
            .DataSource = udao.getUsersByType("MANAGER")
            .DisplayMember = "USERNAME"
            .ValueMember = "USERID"
        End With
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim dao As New PurchaseDao
            ' Every line is checked before anything is written. The first inactive product stops
            ' the whole post, and nothing is changed.
            For Each row As DataRow In dao.getPurchaseItems(invoice).Rows
                If Not isProductActive(row("PCODE").ToString.Trim) Then
                    MsgBox("Unable to post, inactive product " & row("PCODE").ToString.Trim & " found.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Next
            ' The remarks are stored trimmed and in upper case.
            dao.postPurchase(invoice, cboCheck.SelectedValue, cboApprove.SelectedValue, txtRemarks.Text.Trim.ToUpper)
            MsgBox("Purchase Order posted!", MsgBoxStyle.Information)
            Me.Close()
            ' Reloads the same order in frmPurchase after posting, so that screen shows it as it
            ' now is.
            frmPurchase.loadFromList(invoice)
        Catch ex As Exception
            MsgBox("Error posting Purchase Order. " + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
