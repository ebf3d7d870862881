''' <summary>
''' Customers blocked by hand or by having as many unpaid invoices as the setup allows
''' (RPT_BLOCK_CUSTOMERS), and the blocking actions on the customer in txtCode (entering a row puts
''' its code there). Blocking needs the block right; the unblocks need the unblock right.
''' </summary>
Public Class frmBlockCustomerList
    Dim dao As New CustomerDao
    Dim userDao As New UserDao

    Private Sub frmBlockCustomerList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        LoadList()
    End Sub

    Sub LoadList()
        Try
            data.DataSource = dao.getBlockedCustomerList()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub data_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles data.CellEnter
        txtCode.Text = data(data.Columns("CUSTCODE").Index, e.RowIndex).Value.ToString.Trim
    End Sub

    ''' <summary>
    ''' Runs one blocking action on the customer in txtCode when the user holds the right and the
    ''' code names a customer, then reloads the list.
    ''' </summary>
    Private Sub act(ByVal allowed As Boolean, ByVal action As Action, ByVal message As String)
        If Not allowed Then
            MsgBox("Access denied", MsgBoxStyle.Exclamation)
        ElseIf Not recordexist(txtCode.Text.Trim, "CUSTOMER", "CUSTCODE") Then
            MsgBox("Invalid customer code", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        Else
            Try
                action()
                MsgBox("Customer " & txtCode.Text.Trim & " " & message, MsgBoxStyle.Information)
                LoadList()
            Catch ex As Exception
                MsgBox("Problem updating customer. " & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    Private Sub btnBlock_Click(sender As Object, e As EventArgs) Handles btnBlock.Click
        act(userDao.canBlockCustomer(), Sub() dao.blockCustomer(txtCode.Text.Trim, txtNote.Text.Trim), "is blocked")
    End Sub

    Private Sub btnUnblock_Click(sender As Object, e As EventArgs) Handles btnUnblock.Click
        act(userDao.canUnBlockCustomer(), Sub() dao.unBlockCustomer(txtCode.Text.Trim), "is unblocked")
    End Sub

    ''' <summary>
    ''' Lets the customer through whatever its unpaid invoices, until it is blocked again.
    ''' </summary>
    Private Sub btnForce_Click(sender As Object, e As EventArgs) Handles btnForce.Click
        act(userDao.canUnBlockCustomer(), Sub() dao.changeUnBlockStatus(txtCode.Text.Trim, True), "is force unblocked")
    End Sub

    ''' <summary>
    ''' Lets the customer through on the server's today only.
    ''' </summary>
    Private Sub btnToday_Click(sender As Object, e As EventArgs) Handles btnToday.Click
        act(userDao.canUnBlockCustomer(), Sub() dao.updatePerDayBlocking(txtCode.Text.Trim, True, New UtilDao().getServerDate), "is unblocked for today")
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadList()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
