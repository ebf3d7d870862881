''' <summary>
''' A posted loading summary, read only: type its number and press Enter. Reopen takes the posting
''' back (LoadingSummaryDao.reopenLS) unless one of its invoices has a collection or a remittance.
''' </summary>
Public Class frmLSPosted
    Dim dao As New BaseDao

    Private Sub frmLSPosted_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    ''' <summary>
    ''' Queries the database on each call; loadLS calls it twice.
    ''' </summary>
    Private Function posted() As Boolean
        Return recordIsPosted(no(), "LS_HEAD", "LSNO", "POSTED", "1")
    End Function

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter Then loadLS()
    End Sub

    ''' <summary>The posted summary in txtNo; an unposted number shows none.</summary>
    Public Sub loadLS()
        If no() <> "" And Not posted() Then MsgBox("No posted loading summary # " & no(), MsgBoxStyle.Exclamation)
        ' An unposted number is swapped for an empty key, so a saved but unposted summary never
        ' shows here.
        Dim key As String = If(posted(), no(), "")
        Dim head As DataTable = dao.querySP("LS_HEAD_SELECT", New Dictionary(Of String, Object) From {{"@LSNO", key}})
        ' The info box is cleared first, so a miss leaves it empty.
        txtInfo.Text = ""
        If head.Rows.Count > 0 Then
            With head.Rows(0)
                txtInfo.Text = Format(.Item("LOADDATE"), "MM/dd/yyyy") & " / " & .Item("DRIVERCODE") & " " & .Item("DRIVERNAME") &
                    " / helper " & .Item("HELPER") & " / plate " & .Item("PLATE_NO")
            End With
        End If
        data.DataSource = dao.querySP("LS_ITEMS", New Dictionary(Of String, Object) From {{"@LSNO", key}})
        ' Totals NETSALE over the grid rows, counting blank cells as 0.
        txtTotal.Text = Format(data.Rows.Cast(Of DataGridViewRow).Sum(Function(row) Val(row.Cells("NETSALE").Value & "")), "#,##0.00")
    End Sub

    ''' <summary>True when an invoice of the summary is in the table (CS or RR).</summary>
    Private Function invoiceIn(table As String) As Boolean
        ' Runs one recordexist query per grid row and stops at the first match. It checks the
        ' lines on screen, so loadLS must have run for the number in txtNo.
        Return data.Rows.Cast(Of DataGridViewRow).Any(Function(row) recordexist(row.Cells("INVOICE").Value.ToString, table, "INVOICE"))
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If posted() = False Then
            MsgBox("No posted loading summary # " & no(), MsgBoxStyle.Exclamation)
        ElseIf invoiceIn("CS") Then
            MsgBox("Unable to reopen, some invoice has entry in collection", MsgBoxStyle.Exclamation)
        ElseIf invoiceIn("RR") Then
            MsgBox("Unable to reopen, some invoice has entry in remittance", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Reopen loading summary # " & no() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                Call New LoadingSummaryDao().reopenLS(no())
                MsgBox("Loading summary reopened", MsgBoxStyle.Information)
                ' Clearing the number makes loadLS run with an empty key, which empties the grid
                ' and the total.
                txtNo.Text = ""
                loadLS()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
