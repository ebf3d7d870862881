''' <summary>
''' Picks checks on hand. In DEPOSIT mode it lists the checks dated up to the deposit date that are
''' on no deposit and not already in the deposit being edited, and hands the ticked check numbers
''' to frmDeposit.loadFromSearch, which checks and fills each one.
''' </summary>
Public Class CheckSearch
    Dim mode As String
    Dim table As DataTable

    Public Sub setMode(ByVal mMode As String, ByVal depositDate As Date, ByVal checkNumbers As ArrayList)
        mode = mMode
        table = New DepositDao().listCheckByDepositDate(depositDate)
        For Each row As DataRow In table.Select()
            If checkNumbers.Contains(row("CHECKNO").ToString.Trim) Then row.Delete()
        Next
        table.AcceptChanges()
        data.DataSource = table
        For Each column As DataGridViewColumn In data.Columns
            column.ReadOnly = column.Name <> "SELECT"
        Next
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        data.EndEdit()
        Dim list As New ArrayList
        For Each row As DataRow In table.Rows
            If row("SELECT") = True Then list.Add(row("CHECKNO").ToString.Trim)
        Next
        Me.Close()
        If mode = "DEPOSIT" Then frmDeposit.loadFromSearch(list)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
