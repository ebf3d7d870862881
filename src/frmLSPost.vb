''' <summary>
''' Loading summary entry and posting: the invoices loaded on one truck, with its driver, helper,
''' plate and load date (today, or tomorrow when the setup says next-day delivery). Post marks the
''' invoices loaded and opens their receivables.
''' </summary>
Public Class frmLSPost
    ''' <summary>
    ''' One BaseDao serves every stored-procedure call on the form.
    ''' </summary>
    Dim dao As New BaseDao
    ''' <summary>
    ''' This is the table bound to the grid; the save checks and writes read its rows, not the
    ''' grid's.
    ''' </summary>
    Dim items As DataTable

    Private Sub frmLSPost_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        newLS()
    End Sub

    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    Sub newLS()
        ' Clears the header boxes, then sets the load date, unlocks the number and reloads lines
        ' for the now blank number.
        For Each box As TextBox In {txtNo, txtDriverCode, txtDriverName, txtHelper, txtPlateNo, txtRemarks}
            box.Text = ""
        Next
        ' Reads row 0 directly, so it expects LS_LOAD_DATE to return at least one row.
        dtLoadDate.Value = dao.querySP("LS_LOAD_DATE").Rows(0)("LOADDATE")
        txtNo.Enabled = True
        loadItems()
    End Sub

    Sub loadItems()
        items = dao.querySP("LS_ITEMS", New Dictionary(Of String, Object) From {{"@LSNO", no()}})
        data.DataSource = items
        For Each col As DataGridViewColumn In data.Columns
            ' Only INVOICE is editable. Every other column is filled from the invoice lookup.
            col.ReadOnly = col.Name <> "INVOICE"
        Next
        ' EntryLines.keep runs after every load and after every save attempt; Button1_Click calls
        ' EntryLines.drop before its checks.
        EntryLines.keep(data)
        total()
    End Sub

    Sub total()
        ' Sums NETSALE over the grid rows, with Val turning blank cells into 0. For example, 1000
        ' and 250.5 give 1,250.50.
        txtTotal.Text = Format(data.Rows.Cast(Of DataGridViewRow).Sum(Function(row) Val(row.Cells("NETSALE").Value & "")), "#,##0.00")
    End Sub

    ''' <summary>Loads the saved summary in txtNo for changing; a posted one is refused.</summary>
    Sub loadLS()
        ' A posted summary is refused before its head is read, so it can't be changed here.
        If recordIsPosted(no(), "LS_HEAD", "LSNO", "POSTED", "1") Then
            MsgBox("Loading summary # " & no() & " is already posted", MsgBoxStyle.Exclamation)
            Return
        End If
        Dim head As DataTable = dao.querySP("LS_HEAD_SELECT", New Dictionary(Of String, Object) From {{"@LSNO", no()}})
        ' When no head row is found, the screen is left as it was.
        If head.Rows.Count = 0 Then Return
        With head.Rows(0)
            dtLoadDate.Value = .Item("LOADDATE")
            txtDriverCode.Text = .Item("DRIVERCODE") & ""
            txtDriverName.Text = .Item("DRIVERNAME") & ""
            txtHelper.Text = .Item("HELPER") & ""
            txtPlateNo.Text = .Item("PLATE_NO") & ""
            txtRemarks.Text = .Item("REMARKS") & ""
        End With
        loadItems()
        ' Locking the number makes Button1 overwrite this summary instead of refusing it as a
        ' duplicate.
        txtNo.Enabled = False
    End Sub

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter And no() <> "" Then
            ' A new number sends focus to the driver code so entry can start.
            If recordexist(no(), "LS_HEAD", "LSNO") Then loadLS() Else txtDriverCode.Focus()
        End If
    End Sub

    Private Sub txtDriverCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDriverCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The name is cleared first, so an unknown code leaves it blank.
            txtDriverName.Text = ""
            If recordexist(txtDriverCode.Text.ToUpper.Trim, "DRIVER", "DRIVERCODE") = False Then
                MsgBox("Driver code not found", MsgBoxStyle.Exclamation)
                Return
            End If
            Try
                ' Uses the shared conn opened by OpenConn. The Finally block closes it even when
                ' the query throws.
                OpenConn()
                Dim command As New SqlClient.SqlCommand("SELECT DRIVERNAME FROM DRIVER WHERE DRIVERCODE = @DRIVERCODE", conn)
                command.Parameters.AddWithValue("@DRIVERCODE", txtDriverCode.Text.ToUpper.Trim)
                ' ExecuteScalar returns Nothing when there is no row, and & "" turns that into "".
                txtDriverName.Text = command.ExecuteScalar() & ""
            Finally
                conn.Close()
            End Try
            txtHelper.Focus()
        End If
    End Sub

    ''' <summary>
    ''' An invoice typed in a row must be a posted sale that no other summary holds and that is not
    ''' twice in the list; its date, customer, agent, terms and amount then fill the row.
    ''' </summary>
    Private Sub data_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles data.CellEndEdit
        Dim cells As DataGridViewCellCollection = data.Rows(e.RowIndex).Cells
        Dim invoice As String = (cells("INVOICE").Value & "").ToString.ToUpper.Trim
        Dim sale As DataTable = dao.querySP("LS_INVOICE", New Dictionary(Of String, Object) From {{"@INVOICE", invoice}, {"@LSNO", no()}})
        Dim refused As String = ""
        ' The rules are checked in order, and only the first failure is reported.
        If invoice = "" Then
            refused = "Invoice is required"
        ElseIf sale.Rows.Count = 0 Then
            refused = "Invoice not found"
        ElseIf sale.Rows(0)("POSTED").ToString <> "1" Then
            refused = "Invoice not yet posted"
        ElseIf sale.Rows(0)("LSNO").ToString <> "" Then
            refused = "Invoice already in loading summary # " & sale.Rows(0)("LSNO").ToString
        ElseIf data.Rows.Cast(Of DataGridViewRow).Count(Function(row) (row.Cells("INVOICE").Value & "").ToString.ToUpper.Trim = invoice) > 1 Then
            refused = "Invoice already in the list"
        End If
        For Each col As String In {"INVOICE", "INVDATE", "CUSTCODE", "CUSTNAME", "SMCODE", "TERMS", "NETSALE"}
            ' On success, all seven columns are copied from the sale row, which also rewrites
            ' INVOICE as stored. On refusal the row is cleared, with NETSALE set to 0 so total()
            ' still adds up.
            cells(col).Value = If(refused = "", sale.Rows(0)(col), If(col = "NETSALE", CObj(0), ""))
        Next
        If refused <> "" Then MsgBox(refused, MsgBoxStyle.Exclamation)
        total()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Both the grid edit and the binding edit are committed, so the last typed invoice reaches
        ' items before the checks.
        data.EndEdit()
        BindingContext(items).EndCurrentEdit()
        EntryLines.drop(data)
        If no() = "" Then
            MsgBox("LS no is required", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "LS_HEAD", "LSNO", "POSTED", "1") Then
            MsgBox("Unable to save, loading summary already posted", MsgBoxStyle.Exclamation)
        ElseIf txtNo.Enabled And recordexist(no(), "LS_HEAD", "LSNO") Then
            MsgBox("Unable to save, LS no already exist", MsgBoxStyle.Exclamation)
        ElseIf recordexist(txtDriverCode.Text.ToUpper.Trim, "DRIVER", "DRIVERCODE") = False Then
            MsgBox("Driver code not found", MsgBoxStyle.Exclamation)
        ElseIf items.Select().Length = 0 Then
            MsgBox("Unable to save, no invoice found", MsgBoxStyle.Exclamation)
        ElseIf items.Select().Any(Function(row) (row("INVOICE") & "").ToString.Trim = "") Then
            MsgBox("Unable to save, blank row found", MsgBoxStyle.Exclamation)
        Else
            Try
                ' A save replaces the summary: the stored one is removed through DeleteLS, then
                ' each row is added with NUM 1, 2, …, and every row carries the header fields and
                ' load date.
                Call New LoadingSummaryDao().DeleteLS(no())
                Dim num As Integer = 0
                For Each row As DataRow In items.Select()
                    num += 1
                    dao.executeSP("LS_ADD", New Dictionary(Of String, Object) From {{"@LSNO", no()}, {"@NUM", num},
                        {"@INVOICE", row("INVOICE").ToString.ToUpper.Trim}, {"@LOADDATE", dtLoadDate.Value.ToString("yyyy-MM-dd")},
                        {"@DRIVERCODE", txtDriverCode.Text.ToUpper.Trim}, {"@HELPER", txtHelper.Text.ToUpper.Trim},
                        {"@PLATE_NO", txtPlateNo.Text.ToUpper.Trim}, {"@REMARKS", txtRemarks.Text.ToUpper.Trim},
                        {"@USERID", UserId}, {"@USERNAME", UserName}})
                Next
                MsgBox("Record Save")
                ' Locking the number makes the next save overwrite this summary.
                txtNo.Enabled = False
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
        ' keep runs whether the save succeeded, failed or was refused.
        EntryLines.keep(data)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Posting needs a saved, unposted summary, and it posts what was saved, not the grid.
        If recordexist(no(), "LS_HEAD", "LSNO") = False Then
            MsgBox("Loading summary does not exist, please save the record first", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "LS_HEAD", "LSNO", "POSTED", "1") Then
            MsgBox("Loading summary # " & no() & " is already posted", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Post loading summary # " & no() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                dao.executeSP("LS_POST", New Dictionary(Of String, Object) From {{"@LSNO", no()}, {"@USERID", UserId}, {"@USERNAME", UserName}})
                MsgBox("Loading summary posted", MsgBoxStyle.Information)
                ' After posting, the form is reset for a new summary.
                newLS()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        newLS()
        txtNo.Focus()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Shows the default instance of frmLSview and puts the cursor in its search box.
        With frmLSview
            .Visible = True
            .BringToFront()
            .txtFind.Focus()
        End With
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub
End Class
