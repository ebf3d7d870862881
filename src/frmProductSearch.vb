Imports System.Data.SqlClient
Public Class frmProductSearch
    Dim table As DataTable

    ''' <summary>
    ''' Each opening reads the products again and filters them by the text the caller put in
    ''' txtFind.
    ''' </summary>
    Private Sub frmProductSearch_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            LoadItem()
            Filter()
            txtFind.Focus()
        End If
    End Sub

    Sub LoadItem()
        Try
            OpenConn()
            Dim DA As New SqlDataAdapter(New SqlCommand("select PCODE, PNAME, SPCODE, SPNAME from PRODUCT order by PCODE", conn))
            table = New DataTable
            DA.Fill(table)
            Data.DataSource = table
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub

    Sub Filter()
        Try
            Dim find As String = escapeLike(txtFind.Text).Replace("'", "''")
            Dim dv As New DataView(table)
            dv.RowFilter = "PCODE like '*" & find & "*' or PNAME like '*" & find & "*'"
            Data.DataSource = dv
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        Filter()
    End Sub

    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Data.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub Data_KeyDown(sender As Object, e As KeyEventArgs) Handles Data.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            LoadSelected()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub Data_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellDoubleClick
        LoadSelected()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        LoadSelected()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hands the chosen product code to the screen named by txtModule and closes. With no row
    ''' chosen nothing is handed back.
    ''' </summary>
    Sub LoadSelected()
        If Data.CurrentRow Is Nothing Then Exit Sub
        Dim code As String = Data("PCODE", Data.CurrentRow.Index).Value.ToString.ToUpper.Trim
        Select Case txtModule.Text
            Case "PRODUCT"
                ' As an existing code typed into the product box: load it and lock the code.
                With frmProduct
                    .txtPCode.Text = code
                    .LoadUpdate()
                    .txtPCode.Enabled = False
                End With
            Case "PURCHASING"
                frmPurchase.loadPcodeFromList(code)
        End Select
        Me.Close()
    End Sub

End Class
