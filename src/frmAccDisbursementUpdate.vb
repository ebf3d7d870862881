''' <summary>
''' Disbursement batch update: the disbursements in a reference range with a status; the ticked ones
''' are signed (when OPEN) or released (when SIGNED) on the chosen date.
''' </summary>
Public Class frmAccDisbursementUpdate
    Private dao As New DisbursementDao
    Private userDao As New UserDao

    Private Sub frmAccDisbursementUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ' Mono runs Load again when MdiParent is set in it, so the list is filled afresh.
        cboStatus.Items.Clear()
        cboStatus.Items.AddRange({"OPEN", "SIGNED"})
        cboStatus.SelectedIndex = 0
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim t = dao.searchUpdateList(txtFrom.Text.Trim.ToUpper, txtTo.Text.Trim.ToUpper, cboStatus.Text)
        t.Columns.Add("SELECT", GetType(Boolean)).SetOrdinal(0)
        Data.DataSource = t
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Data.EndEdit()
        Dim t As DataTable = Data.DataSource
        If t Is Nothing Then Exit Sub
        Dim refs = t.Rows.Cast(Of DataRow).Where(Function(r) r("SELECT") IsNot DBNull.Value AndAlso r("SELECT")).Select(Function(r) r("REFERENCE").ToString.Trim).ToList
        If refs.Count = 0 Then
            MsgBox("No disbursement selected", MsgBoxStyle.Exclamation)
        ElseIf cboStatus.Text = "SIGNED" And Not userDao.canDisbursementRelease Then
            MsgBox("Access denied", MsgBoxStyle.Critical)
        Else
            For Each ref In refs
                If cboStatus.Text = "OPEN" Then dao.signPayment(ref, dtAction.Value) Else dao.releasePayment(ref, dtAction.Value)
            Next
            MsgBox(refs.Count & If(cboStatus.Text = "OPEN", " disbursement(s) signed", " disbursement(s) released"), MsgBoxStyle.Information)
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
