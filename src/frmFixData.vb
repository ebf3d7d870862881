Imports System.Data.SqlClient
''' <summary>
''' Runs FIXSALE on every invoice dated in the range, which recomputes its sale totals from its
''' items, then lists the invoices with their totals.
''' </summary>
Public Class frmFixData
    Private Sub frmFixData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        FixSales()
    End Sub

    Private Sub FixSales()
        Dim invoices As New DataTable
        Try
            OpenConn()
            SQLCommand = New SqlCommand("select invoice from si_head where invdate >= @date1 and invdate < @date2 order by invoice", conn)
            SQLCommand.Parameters.AddWithValue("@date1", Date1.Value.Date)
            SQLCommand.Parameters.AddWithValue("@date2", Date2.Value.Date.AddDays(1))
            DA = New SqlDataAdapter(SQLCommand)
            DA.Fill(invoices)
            If invoices.Rows.Count <= 0 Then
                MsgBox("No invoice found for the given dates", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            For Each row As DataRow In invoices.Rows
                SQLCommand = New SqlCommand("FIXSALE", conn)
                SQLCommand.CommandType = CommandType.StoredProcedure
                SQLCommand.Parameters.AddWithValue("INV", row("INVOICE").ToString.ToUpper)
                SQLCommand.ExecuteNonQuery()
            Next
            SQLCommand = New SqlCommand("select invoice, invdate, totsales, discsale, netsale from si_head where invdate >= @date1 and invdate < @date2 order by invoice", conn)
            SQLCommand.Parameters.AddWithValue("@date1", Date1.Value.Date)
            SQLCommand.Parameters.AddWithValue("@date2", Date2.Value.Date.AddDays(1))
            Dim fixedSales As New DataTable
            DA = New SqlDataAdapter(SQLCommand)
            DA.Fill(fixedSales)
            Data.DataSource = fixedSales
            MsgBox("Sales fix! " & invoices.Rows.Count & " invoice(s)", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
