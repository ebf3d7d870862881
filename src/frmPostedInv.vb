' Lists posted invoices from the POSTEDINVOICESELECT stored procedure in a read-only grid and
' narrows them as the user types. Double-clicking a row opens that invoice in frmInv, and Button2
' runs FIXSALE once for each loaded invoice. LoadInv fills the shared DS "INVOICE" table during
' Load, and both the filter and Button2 depend on it.
Imports System.Data.SqlClient

Public Class frmPostedInv
    Dim DS As DataSet
    Dim DA As SqlDataAdapter
    Dim SQLCommand As SqlCommand
    Private Sub frmPostedInv_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        MdiParent = frmMain
        LoadInv()

        Dim i As Integer
        ' Runs after LoadInv, so every column present once the table is bound is locked against
        ' editing.
        For i = 0 To Data.Columns.Count - 1
            Data.Columns(i).ReadOnly = True
        Next

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Sub LoadInv()
        Try
            OpenConn()
            SQLCommand = New SqlCommand("POSTEDINVOICESELECT", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            DA = New SqlDataAdapter()
            DA.SelectCommand = SQLCommand
            DS = New DataSet()
            DA.Fill(DS, "INVOICE")
            Data.DataSource = DS.Tables("INVOICE")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' Runs whether Fill succeeds or fails. DS stays in memory afterwards, so filtering
            ' needs no connection.
            conn.Close()
        End Try
    End Sub

    Private Sub Data_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellDoubleClick
        LoadInvoiceThrend()
    End Sub
    Sub LoadInvoiceThrend()
        With frmInv
            ' Always reads the INVOICE column of the current row, whichever cell was
            ' double-clicked.
            .txtNo.Text = Data(Data.Columns("INVOICE").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim
            .Visible = True
            .BringToFront()
        End With
    End Sub

    Private Sub txtNO_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNO.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub txtNO_TextChanged(sender As Object, e As EventArgs) Handles txtNO.TextChanged
        Filter()
    End Sub
    Sub Filter()

        Try
            Dim DV As DataView = New DataView
            DV.Table = DS.Tables("INVOICE")
            ' The column name is the header text stored by Data_CellEnter. With txtCol "INVOICE",
            ' the expression reads INVOICE LIKE '*text*', which matches the typed text anywhere in
            ' the value.
            DV.RowFilter = txtCol.Text.ToString & " LIKE '*" & quotErr(escapeLike(Trim(txtNO.Text.ToString))) & "*'"
            Data.DataSource = DV
            If Data.RowCount = 0 Then
                Exit Sub
            End If


        Catch ex As Exception

        End Try

    End Sub

    Private Sub Data_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellEnter
        ' Filter uses this header text as the column name in its RowFilter.
        txtCol.Text = Data.Columns(Data.CurrentCell.ColumnIndex).HeaderText
    End Sub

    Private Sub Data_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellContentClick
    End Sub

    Private Sub Data_KeyDown(sender As Object, e As KeyEventArgs) Handles Data.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Try
            OpenConn()
            ' Walks the whole loaded table rather than the filtered view. A new command per row
            ' keeps one INV parameter. If a call throws, the loop stops, but the earlier calls
            ' have already run.
            For Each row As DataRow In DS.Tables("INVOICE").Rows
                SQLCommand = New SqlCommand("FIXSALE", conn)
                SQLCommand.CommandType = CommandType.StoredProcedure
                SQLCommand.Parameters.AddWithValue("INV", row("INVOICE").ToString.ToUpper)
                SQLCommand.ExecuteNonQuery()

            Next


            MsgBox("Sales fix!")

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally

            conn.Close()
        End Try
    End Sub
End Class
