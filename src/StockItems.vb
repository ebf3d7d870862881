''' <summary>
''' The item lines of a spoilage or a debit memo (PCODE, PNAME, CASE, PCS, QTYCASE, QTYLOOSE, COST_FL,
''' COST_LS, TOT_COST, LOTNO, REMARKS). A product code typed in PCODE brings the product's name,
''' quantities and costs; TOT_COST is CASE * COST_FL + PCS * COST_LS.
''' </summary>
Public Module StockItems

    ''' <summary>Binds the lines; only the quantities, lot and remarks are typed besides the code.</summary>
    Public Sub bindLines(grid As DataGridView, lines As DataTable)
        grid.DataSource = lines
        For Each col As DataGridViewColumn In grid.Columns
            col.ReadOnly = Not {"PCODE", "CASE", "PCS", "LOTNO", "REMARKS"}.Contains(col.Name.ToUpper)
        Next
        EntryLines.keep(grid)
    End Sub

    Public Sub updateLine(grid As DataGridView, rowIndex As Integer, columnName As String)
        Dim cells As DataGridViewCellCollection = grid.Rows(rowIndex).Cells
        If columnName.ToUpper = "PCODE" Then
            Dim pcode As String = (cells("PCODE").Value & "").ToString.ToUpper.Trim
            Dim product As DataTable = New BaseDao().querySP("ITEM_PRODUCT_SELECT", New Dictionary(Of String, Object) From {{"@PCODE", pcode}})
            If product.Rows.Count = 0 Then
                If pcode <> "" Then MsgBox("Product code not found", MsgBoxStyle.Exclamation)
                cells("PCODE").Value = ""
                cells("PNAME").Value = ""
            Else
                cells("PCODE").Value = pcode
                For Each col As String In {"PNAME", "QTYCASE", "QTYLOOSE", "COST_FL", "COST_LS"}
                    cells(col).Value = product.Rows(0)(col)
                Next
            End If
        End If
        cells("TOT_COST").Value = Val(cells("CASE").Value & "") * Val(cells("COST_FL").Value & "") + Val(cells("PCS").Value & "") * Val(cells("COST_LS").Value & "")
    End Sub

    Public Function total(grid As DataGridView) As String
        Return Format(grid.Rows.Cast(Of DataGridViewRow).Sum(Function(row) Val(row.Cells("TOT_COST").Value & "")), "#,##0.00")
    End Function

    ''' <summary>The first reason the lines can't be saved, or "" when they can.</summary>
    Public Function refusal(lines As DataTable) As String
        If lines.Select().Length = 0 Then Return "Unable to save, no item found"
        For Each row As DataRow In lines.Select()
            If (row("PCODE") & "").ToString.Trim = "" Then Return "Unable to save, blank row found"
            If recordexist((row("PCODE") & "").ToString.ToUpper.Trim, "PRODUCT", "PCODE") = False Then Return "Unable to save, invalid product code found"
            If Val(row("CASE") & "") = 0 And Val(row("PCS") & "") = 0 Then Return "Unable to save, no quantity for " & row("PCODE").ToString
        Next
        Return ""
    End Function

    ''' <summary>Replaces the stored lines of the reference with the table's rows, numbered from 1.</summary>
    Public Sub saveLines(reference As String, lines As DataTable, clearProcedure As String, addProcedure As String)
        Dim dao As New BaseDao
        dao.executeSP(clearProcedure, New Dictionary(Of String, Object) From {{"@INVOICE", reference}})
        Dim num As Integer = 0
        For Each row As DataRow In lines.Select()
            num += 1
            Dim p As New Dictionary(Of String, Object) From {{"@INVOICE", reference}, {"@NUM", num}}
            For Each col As String In {"PCODE", "PNAME", "LOTNO", "REMARKS"}
                p.Add("@" & col, (row(col) & "").ToString.ToUpper.Trim)
            Next
            For Each col As String In {"CASE", "PCS", "QTYCASE", "QTYLOOSE", "COST_FL", "COST_LS", "TOT_COST"}
                p.Add("@" & col, Val(row(col) & ""))
            Next
            dao.executeSP(addProcedure, p)
        Next
    End Sub
End Module
