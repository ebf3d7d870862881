''' <summary>
''' Turns one scanned barcode into a quantity entry on a DataGridView. processBarcode looks the
''' barcode up through ProductDao2 and decides whether it matched the product's BARCODE column,
''' counted in the CASE column, or its BARCODE_PCS column, counted in PCS. updateDataTable then
''' picks the row: a row already holding the same PCODE with a positive quantity in that column is
''' incremented. Otherwise the first row with an empty PNAME, or else the last grid row, gets a new
''' entry. The public gridView field must be set before any scan.
''' </summary>
Public Class BarodeProcessor
    Dim productDao As ProductDao2
    Public gridView As DataGridView

    Public Sub New()
        productDao = New ProductDao2()
    End Sub
    Public Sub processBarcode(barcode As String)
        Dim productCode As String = ""
        Dim isCase As Object = False
        Dim isPcs As Object = False
        Dim mBarcode As String = ""
        Dim mCaseBarcode As String = ""

        ' Without a grid nothing can be updated, so the scan is dropped after a message.
        If gridView Is Nothing Then
            MsgBox("Grid view is not set")
            Return
        End If


        ' Only the first returned row is used. When nothing is found, productCode stays empty and
        ' both flags stay False, yet the call still reaches updateDataTable, which then writes to
        ' the CASE column.
        Dim dt As DataTable = productDao.getProductCode(barcode)
        If dt.Rows.Count > 0 Then


            If IsDBNull(dt.Rows(0)("PCODE")) Then
            Else
                productCode = dt.Rows(0)("PCODE").ToString
            End If

            If IsDBNull(dt.Rows(0)("BARCODE")) Then
            Else
                mBarcode = dt.Rows(0)("BARCODE")
            End If

            If IsDBNull(dt.Rows(0)("BARCODE_PCS")) Then
            Else
                mCaseBarcode = dt.Rows(0)("BARCODE_PCS")
            End If

            ' BARCODE is tested first, so a barcode stored in both columns counts as a case; both
            ' tests are ordinal and ignore letter case.
            If String.Compare(barcode, mBarcode, StringComparison.OrdinalIgnoreCase) = 0 Then
                isCase = True
            ElseIf String.Compare(barcode, mCaseBarcode, StringComparison.OrdinalIgnoreCase) = 0 Then
                isPcs = True
            End If
        End If

        ' isCase and isPcs are Object here and are converted to Boolean by this call.
        updateDataTable(productCode, isCase, isPcs)
    End Sub

    Private Sub updateDataTable(productCode As String, isCase As Boolean, isPcs As Boolean)
        Dim mIndex As Integer = findSameRow(productCode, isCase, isPcs)
        If mIndex >= 0 Then
            updateRow(mIndex, productCode, isCase, isPcs)
        Else
            ' A row whose product name is still empty is reused before the grid's last row is
            ' taken.
            Dim mBlank As Integer = findBlank()
            If mBlank >= 0 Then
                newEntry(productCode, isCase, isPcs, mBlank)
            Else
                ' Rows.Count - 1 is the last grid row, which is the new-row placeholder when the
                ' grid allows adding rows; findSameRow and findBlank count that row too, so their
                ' indexes match gridView.Rows.
                Dim mRowCount As Integer = gridView.Rows.Count - 1
                newEntry(productCode, isCase, isPcs, mRowCount)
            End If
        End If
    End Sub

    Private Sub newEntry(productCode As String, isCase As Boolean, isPcs As Boolean, index As Integer)

        ' SendKeys types into the focused control, so the grid takes focus before any keys are
        ' sent.
        gridView.Focus()
        ' With neither flag set, the entry goes to CASE.
        Dim fieldName As Object = "CASE"
        If isCase Then
        ElseIf isPcs Then
            fieldName = "PCS"
        End If

        gridView.CurrentCell = gridView.Rows(index).Cells(fieldName)

        ' A blank cell or a quantity of 0 or less gets "1" typed in; a positive quantity such
        ' as 3 is kept as it is. The value goes in before the cell opens, as Mono's grid commits
        ' the editor's text and takes no SendKeys.
        If IsDBNull(gridView.CurrentCell.Value) Then
            gridView.CurrentCell.Value = 1
            gridView.BeginEdit(True)
            SendKeys.SendWait("1")
            gridView.EndEdit()
        Else
            Dim mQty As Object = Val(gridView.CurrentCell.Value)
            If mQty > 0 Then
            Else
                gridView.CurrentCell.Value = 1
                gridView.BeginEdit(True)
                SendKeys.SendWait("1")
                gridView.EndEdit()
            End If
        End If

        ' The product code is written after the quantity, so PCODE is the current cell when the
        ' method returns.
        gridView.CurrentCell = gridView.Rows(index).Cells("PCODE")
        gridView.CurrentCell.Value = productCode
        gridView.BeginEdit(True)
        SendKeys.SendWait("{F2}")
        gridView.EndEdit()
    End Sub


    Private Sub newDataEntry(productCode As String, isCase As Boolean, isPcs As Boolean)
        'Deprecated

        Dim dt As DataTable = gridView.DataSource
        Dim dr As DataRow = dt.NewRow
        Dim fieldName As Object = "CASE"
        If isCase Then
        ElseIf isPcs Then
            fieldName = "PCS"
        End If

        dr(fieldName) = 1
        dr("PCODE") = productCode
        dt.Rows.Add(dr)
        Dim index As Integer = gridView.Rows.Count - 1
        gridView.CurrentCell = gridView.Rows(index).Cells(fieldName)
        gridView.BeginEdit(True)
        gridView.EndEdit()

    End Sub
    Private Sub updateRow(index As Integer, productCode As String, isCase As Boolean, isPcs As Boolean)
        Dim fieldName As Object = "CASE"
        If isCase Then
        ElseIf isPcs Then
            fieldName = "PCS"
        End If

        ' Only rows found by findSameRow arrive here, and their quantity in this column is already
        ' above 0, so the += 1 works on a number; for example, PCS 2 becomes 3.
        gridView.CurrentCell = gridView.Rows(index).Cells(fieldName)
        gridView.CurrentCell.Value += 1
        gridView.BeginEdit(True)
        gridView.EndEdit()
    End Sub
    ''' <summary>
    ''' Returns the gridView.Rows index of the first row with the same PCODE, ignoring case, whose
    ''' quantity in the scanned column is above 0, or -1. Example: a row has PCODE A1, an empty CASE
    ''' and PCS 2; a case scan of A1 reads CASE as 0, so no match is found and the scan goes to a
    ''' blank or last row instead.
    ''' </summary>
    Private Function findSameRow(productCode As String, isCase As Boolean, isPcs As Boolean) As Integer
        Dim rowIndex As Object = -1
        Dim mCount As Object = -1
        For Each gridRow As DataGridViewRow In gridView.Rows
            ' mCount rises for every row, the placeholder included, so it always equals the row's
            ' index.
            mCount += 1

            If gridRow.IsNewRow Then
            Else

                Dim mCode As Object = gridRow.Cells("PCODE").Value
                Dim mCaseQty As Object = gridRow.Cells("CASE").Value
                Dim mPcsQty As Object = gridRow.Cells("PCS").Value

                If IsDBNull(mCode) Then
                    Continue For
                End If
                ' Empty quantities count as 0 so the > 0 tests below can run.
                If IsDBNull(mCaseQty) Then
                    mCaseQty = 0
                End If
                If IsDBNull(mPcsQty) Then
                    mPcsQty = 0
                End If
                If Not mCode Is Nothing Then
                    If String.Compare(productCode, mCode, StringComparison.OrdinalIgnoreCase) = 0 Then
                        If isCase And mCaseQty > 0 Then
                            rowIndex = mCount
                            Exit For
                        ElseIf isPcs And mPcsQty > 0 Then
                            rowIndex = mCount
                            Exit For
                        End If
                    End If
                End If
            End If
        Next

        Return CInt(rowIndex)
    End Function
    ''' <summary>
    ''' Returns the index of the first non-placeholder row whose PNAME is Nothing or has empty text,
    ''' which includes DBNull, or -1 when every row has a name.
    ''' </summary>
    Private Function findBlank() As Integer
        Dim rowIndex As Object = -1
        Dim mCount As Object = -1

        For Each gridRow As DataGridViewRow In gridView.Rows

            mCount += 1
            If gridRow.IsNewRow Then
            Else
                Dim mName As Object = gridRow.Cells("PNAME").Value
                If mName Is Nothing OrElse String.IsNullOrEmpty(mName.ToString) Then
                    rowIndex = mCount
                    Exit For
                End If
            End If

        Next

        Return CInt(rowIndex)
    End Function
End Class
