''' <summary>
''' A posted physical count, read only: type its number and press Enter.
''' </summary>
Public Class frmPostedInventory
    Private Sub frmPostedInventory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter Then LoadItem()
    End Sub

    Public Sub LoadItem()
        Dim no As String = txtNo.Text.ToUpper.Trim
        Dim posted As Boolean = recordIsPosted(no, "INVENTORY_COUNT", "REFERENCE", "POSTED", "1")
        ' The warning shows only for a typed number that is not posted. An empty box loads without
        ' a message.
        If no <> "" And Not posted Then MsgBox("No posted inventory count # " & no, MsgBoxStyle.Exclamation)
        ' An unposted or empty number is sent as an empty reference, so the lines of an unposted
        ' count are never requested.
        Dim table As DataTable = New BaseDao().querySP("INVENTORY_COUNT_SELECT", New Dictionary(Of String, Object) From {{"@REFERENCE", If(posted, no, "")}})
        data.DataSource = table
        ' These header columns are hidden in the grid. The date and location are shown in their
        ' own boxes, taken from the first row, and the boxes are cleared when no row comes back.
        For Each col As String In {"REFERENCE", "COUNT_DATE", "LOCATION", "POSTED"}
            data.Columns(col).Visible = False
        Next
        txtDate.Text = If(table.Rows.Count > 0, Format(table.Rows(0)("COUNT_DATE"), "MM/dd/yyyy"), "")
        txtLocation.Text = If(table.Rows.Count > 0, table.Rows(0)("LOCATION").ToString, "")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
