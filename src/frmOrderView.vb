''' <summary>
''' The approval lists: unposted orders whose request for invoicing is pending, approved or
''' disapproved (setMode, then refreshList). The CNC_ modes are credit and collection's lists, which
''' also show the customer's credit line, balance and unpaid invoices. View opens the order in
''' frmOrder; Approve and Disapprove, offered on the pending lists, need the user's role.
''' </summary>
Public Class frmOrderView
    Private mode As String = "PENDING"
    Dim list As DataTable

    Private Sub frmOrderView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        setMode(mode)
        refreshList()
    End Sub

    Public Sub setMode(ByVal value As String)
        mode = value
        ' Only a mode ending in PENDING enables Approve and Disapprove. For example, CNC_PENDING
        ' shows as PENDING and enables both, while APPROVED disables them.
        lblMode.Text = value.Replace("CNC_", "")
        Button3.Enabled = value.EndsWith("PENDING")
        Button4.Enabled = value.EndsWith("PENDING")
    End Sub

    Public Sub refreshList()
        Try
            Dim p As New Dictionary(Of String, Object)
            p.Add("@MODE", mode)
            ' Binding the fresh list drops any txtFind filter, even though the search text stays
            ' in the box until it is edited again.
            list = New BaseDao().querySP("si_orderlist", p)
            data.DataSource = list
            ' Each of these columns is looked up by name in every mode. A result without one makes
            ' Columns return Nothing, and the Catch then reports the error.
            For Each column As String In {"CREDITLINE", "BALANCE", "UNPAID"}
                data.Columns(column).Visible = mode.StartsWith("CNC_")
            Next
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        Dim dv As New DataView(list)
        Dim find As String = quotErr(escapeLike(txtFind.Text.Trim))
        dv.RowFilter = String.Format("INVOICE LIKE '*{0}*' OR CUSTCODE LIKE '*{0}*' OR CUSTNAME LIKE '*{0}*'", find)
        data.DataSource = dv
    End Sub

    Private Function currentInvoice() As String
        ' This throws when no cell is selected, so callers check CurrentCell first.
        Return data(data.Columns("INVOICE").Index, data.CurrentCell.RowIndex).Value.ToString.Trim
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        refreshList()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click, data.CellDoubleClick
        If data.CurrentCell Is Nothing Then Exit Sub
        With frmOrder
            ' The list's mode is passed on before the invoice number is set and LoadHead runs.
            .setMode(mode)
            .Visible = True
            .BringToFront()
            .txtInvoiceNo.Text = currentInvoice()
            .LoadHead()
        End With
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Decide(True)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Decide(False)
    End Sub

    Private Sub Decide(ByVal approve As Boolean)
        If data.CurrentCell Is Nothing Then Exit Sub
        Dim users As New UserDao
        Dim no As String = currentInvoice()
        ' The role check comes before the confirmation, so a user without the right is refused
        ' without being asked. approve picks both the permission and the OrderDao call.
        If Not If(approve, users.canApproveOrder, users.canDisApproveOrder) Then
            MsgBox("You are not allowed to " & If(approve, "approve", "disapprove") & " orders", MsgBoxStyle.Exclamation)
        ElseIf MsgBox(If(approve, "Approve", "Disapprove") & " order " & no & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Try
                Dim dao As New OrderDao
                If approve Then dao.approveInvoice(no) Else dao.disApproveInvoice(no)
                MsgBox("Order " & no & If(approve, " approved", " disapproved"), MsgBoxStyle.Information)
                ' The list is reloaded only after the call succeeds. A failure leaves the grid
                ' unchanged and shows the message.
                refreshList()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub
End Class
