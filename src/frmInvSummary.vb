''' <summary>
''' The invoices posted for an invoice date range, with their net sale total.
''' </summary>
Public Class frmInvSummary
    Private Sub frmInvSummary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        LoadSummary()
    End Sub

    ''' <summary>
    ''' Passes both picker dates as yyyy-MM-dd strings to si_summary, binds the returned rows to the
    ''' grid, and totals NETSALE over that same table. It runs on Load and again on each Button1
    ''' click.
    ''' </summary>
    Sub LoadSummary()
        Try
            Dim p As New Dictionary(Of String, Object)
            p.Add("@date1", Format(date1.Value, "yyyy-MM-dd"))
            p.Add("@date2", Format(date2.Value, "yyyy-MM-dd"))
            Dim dt As DataTable = New BaseDao().querySP("si_summary", p)
            data.DataSource = dt
            ' When no rows come back, Compute yields DBNull, which & "" turns into "" and Val into
            ' 0, so the box shows 0.00. A sum of 1234.5 shows 1,234.50.
            txtTotal.Text = Format(Val(dt.Compute("SUM(NETSALE)", "") & ""), "#,##0.00")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        LoadSummary()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
