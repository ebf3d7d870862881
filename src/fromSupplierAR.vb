''' <summary>
''' Receivables from suppliers: posted adjustments not yet taken up by a voucher, per supplier;
''' the selected supplier's lines below.
''' </summary>
Public Class fromSupplierAR
    Private dao As New SupplierAdjustmentDao

    Private Sub fromSupplierAR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        loadSummary()
    End Sub

    Friend Sub loadSummary()
        Data.DataSource = dao.getARSummary
        Data2.DataSource = Nothing
    End Sub

    Private Sub Data_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellClick
        If e.RowIndex >= 0 Then Data2.DataSource = dao.getARDetails(Data.Item("SPCODE", e.RowIndex).Value.ToString.Trim)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        loadSummary()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
