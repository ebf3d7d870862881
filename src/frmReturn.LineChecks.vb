' Supports the return form's line-item grid and its barcode scanning. Integer fields hold the
' grid's column indexes. SetAllDataGridViewCellItem uses them with the current cell's row to cache
' that row's cells in the matching cell fields, so later checks can read one row without indexing
' again. Small helpers test scheme numbers, empty or zero quantities and out-of-range cell values.
' The barcode callbacks allow scanning only once an invoice number is entered, then pass each
' scanned code to barcodeProcessor.
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class frmReturn
    Inherits System.Windows.Forms.Form
    Implements BarcodeHandlerCallback

    Friend WithEvents ReturnDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents txtInvoiceNo As System.Windows.Forms.TextBox

#Region " Dumb Code  "



    'variable for grid column  indexing
    Dim CurrentCellRowIndex As Integer
    ''' <summary>
    ''' Column indexes into ReturnDataGridView. They must point at real columns before
    ''' SetAllDataGridViewCellItem runs, because Item throws for an index outside the grid.
    ''' </summary>
    Dim PCodeColumn As Integer
    Dim PsUseColumn As Integer
    Dim CaseColumn As Integer
    Dim UsedPriceColumn As Integer
    Dim UnitPriceColumn As Integer
    Dim PcsColumn As Integer
    Dim TotUcColumn As Integer
    Dim TotPriceColumn As Integer
    Dim Scheme1Column As Integer
    Dim Scheme2Column As Integer
    Dim Scheme3Column As Integer
    Dim Scheme4Column As Integer
    Dim Lsch1Column As Integer
    Dim Lsch2Column As Integer
    Dim Lsch3Column As Integer
    Dim Lsch4Column As Integer
    Dim CostLsColumn As Integer
    Dim CostFlColumn As Integer
    ''' <summary>
    ''' Cells of the current row, refreshed only by SetAllDataGridViewCellItem. If the current cell
    ''' moves to another row, they keep pointing at the old row until that method is called again.
    ''' </summary>
    Private pCodeCell As DataGridViewCell
    Private psUseCell As DataGridViewCell
    Private caseCell As DataGridViewCell
    Private usedPriceCell As DataGridViewCell
    Private pcsCell As DataGridViewCell
    Private unitPriceCell As DataGridViewCell
    Private totUcCell As DataGridViewCell
    Private totPriceCell As DataGridViewCell
    Private costLsCell As DataGridViewCell
    Private costFlCell As DataGridViewCell
    Private scheme1Cell As DataGridViewCell
    Private scheme2Cell As DataGridViewCell
    Private scheme3Cell As DataGridViewCell
    Private scheme4Cell As DataGridViewCell
    Private lsch1Cell As DataGridViewCell
    Private lsch2Cell As DataGridViewCell
    Private lsch3Cell As DataGridViewCell
    Private lsch4Cell As DataGridViewCell
    Private barcodeProcessor As BarodeProcessor

    Private Sub SetAllDataGridViewCellItem()

        CurrentCellRowIndex = GetCurrentCellRowIndex()
        pCodeCell = ReturnDataGridView.Item(PCodeColumn, CurrentCellRowIndex)
        psUseCell = ReturnDataGridView.Item(PsUseColumn, CurrentCellRowIndex)
        caseCell = ReturnDataGridView.Item(CaseColumn, CurrentCellRowIndex)
        usedPriceCell = ReturnDataGridView.Item(UsedPriceColumn, CurrentCellRowIndex)
        pcsCell = ReturnDataGridView.Item(PcsColumn, CurrentCellRowIndex)
        unitPriceCell = ReturnDataGridView.Item(UnitPriceColumn, CurrentCellRowIndex)
        totUcCell = ReturnDataGridView.Item(TotUcColumn, CurrentCellRowIndex)
        totPriceCell = ReturnDataGridView.Item(TotPriceColumn, CurrentCellRowIndex)
        costLsCell = ReturnDataGridView.Item(CostLsColumn, CurrentCellRowIndex)
        costFlCell = ReturnDataGridView.Item(CostFlColumn, CurrentCellRowIndex)
        scheme1Cell = ReturnDataGridView.Item(Scheme1Column, CurrentCellRowIndex)
        scheme2Cell = ReturnDataGridView.Item(Scheme2Column, CurrentCellRowIndex)
        scheme3Cell = ReturnDataGridView.Item(Scheme3Column, CurrentCellRowIndex)
        scheme4Cell = ReturnDataGridView.Item(Scheme4Column, CurrentCellRowIndex)
        lsch1Cell = ReturnDataGridView.Item(Lsch1Column, CurrentCellRowIndex)
        lsch2Cell = ReturnDataGridView.Item(Lsch2Column, CurrentCellRowIndex)
        lsch3Cell = ReturnDataGridView.Item(Lsch3Column, CurrentCellRowIndex)
        lsch4Cell = ReturnDataGridView.Item(Lsch4Column, CurrentCellRowIndex)

    End Sub


    Private Function GetCurrentCellRowIndex() As Integer
        ' Throws when the grid has no current cell, for example when it holds no rows.
        Return ReturnDataGridView.CurrentCell.RowIndex
    End Function

    ''' <summary>
    ''' True only for the whole numbers 1 through 5 inclusive. 0, negatives and anything 6 or above
    ''' give False.
    ''' </summary>
    Private Function SchemeIs(ByVal scheme As Integer) As Boolean

        If scheme = 1 Then
            Return True
        ElseIf scheme = 2 Then
            Return True
        ElseIf scheme = 3 Then
            Return True
        ElseIf scheme = 4 Then
            Return True
        ElseIf scheme = 5 Then
            Return True
        Else
            Return False
        End If
    End Function

    'This function determines if the case and pcs value are both equal "0"
    Private Function IsEmptyOrIsZero(ByVal [case] As DataGridViewCell, ByVal pcs As DataGridViewCell) As Boolean

        If [case].Value.ToString = "" And pcs.Value.ToString = "" Then
            Return True ' "Both empty"
        Else
            ' Val reads leading digits and gives 0 for text that has none. An empty case with pcs
            ' "0" therefore reaches here and returns True, while case "2" with pcs "" yields 2 and
            ' 0 and returns False.
            If Val([case].Value.ToString) = 0 And Val(pcs.Value.ToString) = 0 Then
                Return True ' "Both zero"
            Else
                Return False 'Not Both Zero
            End If

        End If
    End Function

    'Function for determining minimum and maximum value of the datagridcell
    Private Function IsMinimumOrMaximum(ByVal currentCellValue As Object) As Boolean

        ' DBNull counts as out of range, so an unset cell fails the same way as a bad number.
        If currentCellValue Is DBNull.Value Then
            Return True
        ElseIf currentCellValue > 5 Then
            Return True 'Return true if greater than max
        ElseIf currentCellValue < 1 Then
            Return True 'return true if less than 1
        Else
            Return False
        End If
    End Function
#End Region

#Region " Barcode "

    Public Sub barcodeHandlerCallBackFound(barcode As String) Implements BarcodeHandlerCallback.barcodeHandlerCallBackFound
        ' Each scanned code goes straight to barcodeProcessor, so that field has to be assigned
        ' before scanning starts.
        barcodeProcessor.processBarcode(barcode)
    End Sub

    Public Function barcodeHandlerCallBackCanStartScanning() As Boolean Implements BarcodeHandlerCallback.barcodeHandlerCallBackCanStartScanning
        ' Held as an Object and converted to Boolean on return. It stays False unless an invoice
        ' number is present.
        Dim canStartScan As Object = False

        ' Scanning is refused while the invoice box is empty. The user is warned and focus moves
        ' to the box so the number can be typed.
        If txtInvoiceNo.Text = "" Then
            MsgBox("Invoice no is required", MsgBoxStyle.Exclamation)
            txtInvoiceNo.Focus()
        Else
            canStartScan = True
        End If

        Return canStartScan
    End Function

#End Region

End Class
