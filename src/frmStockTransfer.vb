''' <summary>
''' Moves stock of one type (good or bad) from one warehouse location to another. A new transfer
''' takes the next STOCK TRANSFER number; typing a saved one and Enter loads it. Posting writes the
''' move to the stock ledger.
''' </summary>
Public Class frmStockTransfer
    Dim dao As New BaseDao
    Dim table As DataTable
    Dim allowNegativeInvt As Boolean

    Private Sub frmStockTransfer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        allowNegativeInvt = New SetupDao().getBoolean(SetupDao.KEY_NEGATIVE_INVENTORY)
    End Sub

    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    ''' <summary>
    ''' Fills the from and to locations and the stock types.
    ''' </summary>
    Public Sub LoadLocation()
        cboFrom.Items.Clear()
        cboTo.Items.Clear()
        cboType.Items.Clear()
        For Each row As DataRow In dao.querySP("WAREHOUSE_LOCATIONS").Rows
            cboFrom.Items.Add(row("CODE").ToString)
            cboTo.Items.Add(row("CODE").ToString)
        Next
        For Each row As DataRow In dao.querySP("WAREHOUSE_STOCKTYPES").Rows
            cboType.Items.Add(row("TEXT").ToString)
        Next
    End Sub

    ''' <summary>
    ''' A blank transfer with a new number.
    ''' </summary>
    Public Sub LoadDefault()
        Try
            txtNo.Text = getReferenceNumber(1010, "STOCK_TRANSFER", "REFERENCE")
        Catch ex As Exception
            txtNo.Text = ""
            MsgBox("Problem getting a transfer number. " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        date1.Value = Date.Now
        cboFrom.SelectedIndex = -1
        cboTo.SelectedIndex = -1
        cboType.SelectedIndex = If(cboType.Items.Count > 0, 0, -1)
        txtRemarks.Text = ""
        LoadItem()
    End Sub

    Sub LoadItem()
        Try
            table = dao.querySP("STOCK_TRANSFER_SELECT_ITEM", New Dictionary(Of String, Object) From {{"@REFERENCE", no()}})
            ' Lines are typed into blank rows (the grid adds none itself); blank rows are not saved.
            table.Columns("CASE").DefaultValue = 0
            table.Columns("PCS").DefaultValue = 0
            For i As Integer = 1 To 30
                table.Rows.Add(table.NewRow())
            Next
            data.DataSource = table
            data.Columns("PNAME").ReadOnly = True
            data.Columns("QTY").ReadOnly = True
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter And no() <> "" Then
            Dim head As DataTable = dao.querySP("STOCK_TRANSFER_SELECT_HEAD", New Dictionary(Of String, Object) From {{"@REFERENCE", no()}})
            If head.Rows.Count = 0 Then
                MsgBox("Stock transfer # " & no() & " not found", MsgBoxStyle.Exclamation)
            ElseIf head.Rows(0)("POSTED").ToString = "1" Then
                MsgBox("Stock transfer # " & no() & " is already posted", MsgBoxStyle.Exclamation)
            Else
                date1.Value = head.Rows(0)("TRANSFER_DATE")
                cboFrom.Text = head.Rows(0)("FROM_LOCATION").ToString
                cboTo.Text = head.Rows(0)("TO_LOCATION").ToString
                cboType.Text = head.Rows(0)("STOCK_TYPE").ToString
                txtRemarks.Text = head.Rows(0)("REMARKS").ToString
                LoadItem()
            End If
        End If
    End Sub

    Private Sub data_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles data.CellEndEdit
        If data.Columns(e.ColumnIndex).Name = "PCODE" Then
            Dim code As String = Convert.ToString(data("PCODE", e.RowIndex).Value).ToUpper.Trim
            Dim product As DataTable = dao.querySP("WAREHOUSE_PRODUCT", New Dictionary(Of String, Object) From {{"@PCODE", code}})
            If product.Rows.Count = 0 And code <> "" Then MsgBox("Product code not found", MsgBoxStyle.Exclamation)
            If product.Rows.Count = 0 Then data("PCODE", e.RowIndex).Value = ""
            data("PNAME", e.RowIndex).Value = If(product.Rows.Count > 0, product.Rows(0)("PNAME").ToString, "")
        End If
    End Sub

    Private Function lines() As List(Of DataRow)
        Return table.Rows.Cast(Of DataRow).Where(Function(row) row.RowState <> DataRowState.Deleted AndAlso row("PCODE").ToString.Trim <> "").ToList
    End Function

    ''' <summary>
    ''' Says so and returns True when the lines of a product ask for more than its stock of the type at
    ''' the from location, counted in cases ([CASE] + PCS / pieces per case).
    ''' </summary>
    Private Function beyondStock() As Boolean
        For Each pcode As String In lines.Select(Function(row) row("PCODE").ToString.ToUpper.Trim).Distinct.ToList
            Dim code As String = pcode
            Dim stock As DataTable = dao.querySP("WAREHOUSE_LOCATION_STOCK", New Dictionary(Of String, Object) From {
                {"@PCODE", code}, {"@LOCATION", cboFrom.Text}, {"@STOCK_TYPE", cboType.Text}})
            If stock.Rows.Count = 0 Then Continue For
            Dim asked As Double = lines.Where(Function(row) row("PCODE").ToString.ToUpper.Trim = code).Sum(Function(row) Val(row("CASE").ToString) + Val(row("PCS").ToString) / CDbl(stock.Rows(0)("QTYLOOSE")))
            If Math.Round(asked, 4) > Math.Round(CDbl(stock.Rows(0)("QTY")), 4) Then
                MsgBox("Unable to save, only " & CDbl(stock.Rows(0)("QTY")) & " " & cboType.Text & " of " & code & " in stock at " & cboFrom.Text, MsgBoxStyle.Exclamation)
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        data.EndEdit()
        If no() = "" Then
            MsgBox("Transfer no is required", MsgBoxStyle.Exclamation)
        ElseIf cboFrom.Text = "" Or cboTo.Text = "" Then
            MsgBox("Location from and to are required", MsgBoxStyle.Exclamation)
        ElseIf cboFrom.Text = cboTo.Text Then
            MsgBox("Unable to transfer to the same location", MsgBoxStyle.Exclamation)
        ElseIf cboType.Text = "" Then
            MsgBox("Stock type is required", MsgBoxStyle.Exclamation)
        ElseIf lines.Count = 0 Then
            MsgBox("Unable to save, no item found", MsgBoxStyle.Exclamation)
        ElseIf lines.Any(Function(row) Val(row("CASE").ToString) = 0 And Val(row("PCS").ToString) = 0) Then
            MsgBox("Unable to save, item without quantity found", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "STOCK_TRANSFER", "REFERENCE", "POSTED", "1") Then
            MsgBox("Unable to save, stock transfer already posted", MsgBoxStyle.Exclamation)
        ElseIf Not allowNegativeInvt AndAlso beyondStock() Then
            ' beyondStock has said which product is short.
        Else
            Try
                dao.executeSP("STOCK_TRANSFER_SAVE", New Dictionary(Of String, Object) From {
                    {"@REFERENCE", no()}, {"@TRANSFER_DATE", Format(date1.Value, "yyyy-MM-dd")}, {"@FROM_LOCATION", cboFrom.Text},
                    {"@TO_LOCATION", cboTo.Text}, {"@STOCK_TYPE", cboType.Text}, {"@REMARKS", txtRemarks.Text.Trim}, {"@USERID", UserId}})
                Dim i As Integer = 0
                For Each row As DataRow In lines()
                    i += 1
                    dao.executeSP("STOCK_TRANSFER_ITEM_ADD", New Dictionary(Of String, Object) From {
                        {"@REFERENCE", no()}, {"@NUM", i}, {"@PCODE", row("PCODE").ToString.ToUpper.Trim},
                        {"@CASE", Val(row("CASE").ToString)}, {"@PCS", Val(row("PCS").ToString)}})
                Next
                LoadItem()
                MsgBox("Stock transfer saved", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If recordexist(no(), "STOCK_TRANSFER", "REFERENCE") = False Then
            MsgBox("No record found to post, save first", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "STOCK_TRANSFER", "REFERENCE", "POSTED", "1") Then
            MsgBox("Stock transfer # " & no() & " is already posted", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Post stock transfer # " & no() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                dao.executeSP("STOCK_TRANSFER_POST", New Dictionary(Of String, Object) From {{"@REFERENCE", no()}, {"@USERID", UserId}})
                MsgBox("Stock transfer posted", MsgBoxStyle.Information)
                LoadDefault()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        LoadDefault()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
End Class
