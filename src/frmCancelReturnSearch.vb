''' <summary>
''' Picks the return reason (RETURN_REASON) of the current invoice row of frmReturnInvoice: Select
''' writes its code and text into the row's r_code and reason cells and closes.
''' </summary>
Public Class frmCancelReturnSearch
    ''' <summary>
    ''' The full RETURN_REASON_SELECT result, read once when the form loads; Filter only builds
    ''' views over it and sends no further query.
    ''' </summary>
    Dim table As DataTable

    Private Sub frmCancelReturnSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            table = New BaseDao().querySP("RETURN_REASON_SELECT")
            Filter()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Sub Filter()
        ' The typed text goes through escapeLike and then quotErr before it is placed between the
        ' quotes of the row filter.
        Dim find As String = quotErr(escapeLike(txtFind.Text.Trim))
        Dim dv As New DataView(table)
        ' The text can match anywhere in IDNO or in TEXT.
        dv.RowFilter = "IDNO like '*" & find & "*' OR TEXT like '*" & find & "*'"
        data.DataSource = dv
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        ' Typing before Load has filled table does nothing.
        If table IsNot Nothing Then Filter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, data.CellDoubleClick
        ' With no row chosen the button and the double-click do nothing and the search stays open.
        If data.CurrentRow Is Nothing Then Return
        With frmReturnInvoice.Data
            If .CurrentCell IsNot Nothing Then
                ' Writes into the row of frmReturnInvoice's current cell; if that grid has no
                ' current cell nothing is written, but the search still closes.
                .Item(.Columns("r_code").Index, .CurrentCell.RowIndex).Value = data.CurrentRow.Cells("IDNO").Value.ToString
                .Item(.Columns("reason").Index, .CurrentCell.RowIndex).Value = data.CurrentRow.Cells("TEXT").Value.ToString.ToUpper
            End If
        End With
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
