''' <summary>
''' Credit or debit memo entry (txtType CREDIT or DEBIT, set by the tree) against one invoice: its
''' lines are adjustment codes with amounts. Posting applies the memo to the invoice's receivable
''' (INVADJPOST); Print shows it through frmInvoiceAdjPrint.
''' </summary>
Public Class frmInvAdj
    Dim dao As New BaseDao
    Dim table As DataTable

    Private Sub frmInvAdj_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        date1.Value = Date.Now
        LoadINVADJ()
    End Sub

    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter And no() <> "" Then
            If recordIsPosted(no(), "INVOICE_ADJ", "INVADJNO", "POSTINGL", "1") Then
                MsgBox("Adjustments # " & no() & " is already posted", MsgBoxStyle.Exclamation)
            Else
                LoadUpdate()
                LoadINVADJ()
                txtDocNo.Focus()
            End If
        End If
    End Sub

    Public Sub LoadUpdate()
        Try
            Dim head As DataTable = dao.querySP("INVADJSELECTHEAD", New Dictionary(Of String, Object) From {{"@INVADJNO", no()}})
            If head.Rows.Count > 0 Then
                With head.Rows(0)
                    date1.Value = .Item("ADJDATE")
                    txtType.Text = .Item("ADJ_TYPE").ToString
                    txtDocNo.Text = .Item("DOCNO").ToString
                    txtInvoice.Text = .Item("INVOICE").ToString
                    txtCustName.Text = .Item("CUSTNAME").ToString
                End With
                txtNo.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Public Sub LoadINVADJ()
        Try
            table = dao.querySP("INVADJSELECTITEM", New Dictionary(Of String, Object) From {{"@INVADJNO", no()}})
            datainvadj.DataSource = table
            datainvadj.Columns("DESCRIPT").ReadOnly = True
            EntryLines.keep(datainvadj)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub txtInvoice_KeyDown(sender As Object, e As KeyEventArgs) Handles txtInvoice.KeyDown
        If e.KeyCode = Keys.Enter Then LoadInvoice()
    End Sub

    Sub LoadInvoice()
        Dim inv As DataTable = dao.querySP("INVOICEBALANCESELECT", New Dictionary(Of String, Object) From {{"@INVOICE", txtInvoice.Text.ToUpper.Trim}})
        txtCustName.Text = ""
        If inv.Rows.Count = 0 Then
            MsgBox("Invoice not found", MsgBoxStyle.Exclamation)
        Else
            txtInvoice.Text = inv.Rows(0)("INVOICE").ToString
            txtCustName.Text = inv.Rows(0)("CUSTNAME").ToString
            datainvadj.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills the description of the adjustment code in the current row; frmAdjSearch calls it
    ''' after writing the code it found.
    ''' </summary>
    Public Sub LoadAdjNO()
        Dim r As Integer = datainvadj.CurrentCell.RowIndex
        Dim code As String = Convert.ToString(datainvadj("ADJNO", r).Value).ToUpper.Trim
        Dim adj As DataTable = dao.querySP("ADJSELECT", New Dictionary(Of String, Object) From {{"@ADJNO", code}})
        If adj.Rows.Count = 0 And code <> "" Then MsgBox("Adjustment code not found", MsgBoxStyle.Exclamation)
        datainvadj("ADJNO", r).Value = If(adj.Rows.Count > 0, code, "")
        datainvadj("DESCRIPT", r).Value = If(adj.Rows.Count > 0, adj.Rows(0)("DESCRIPT").ToString, "")
    End Sub

    Private Sub datainvadj_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles datainvadj.CellEndEdit
        If datainvadj.Columns(e.ColumnIndex).Name.ToUpper = "ADJNO" Then LoadAdjNO()
    End Sub

    Private Sub datainvadj_KeyDown(sender As Object, e As KeyEventArgs) Handles datainvadj.KeyDown
        If e.KeyCode = Keys.F2 AndAlso datainvadj.CurrentCell IsNot Nothing AndAlso datainvadj.Columns(datainvadj.CurrentCell.ColumnIndex).Name.ToUpper = "ADJNO" Then
            frmAdjSearch.txtmode.Text = "ADJ"
            frmAdjSearch.ShowDialog()
        End If
    End Sub

    Private Function lines() As List(Of DataRow)
        Return table.Rows.Cast(Of DataRow).Where(Function(row) row.RowState <> DataRowState.Deleted AndAlso row("ADJNO").ToString.Trim <> "").ToList
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        datainvadj.EndEdit()
        EntryLines.drop(datainvadj)
        If no() = "" Then
            MsgBox("Adjustment no is required", MsgBoxStyle.Exclamation)
            txtNo.Focus()
        ElseIf txtType.Text <> "CREDIT" And txtType.Text <> "DEBIT" Then
            MsgBox("Adjustment type must be CREDIT or DEBIT", MsgBoxStyle.Exclamation)
        ElseIf recordexist(txtInvoice.Text.ToUpper.Trim, "ACC_MASTER_INVOICE", "INVOICE") = False Then
            MsgBox("Invoice not found", MsgBoxStyle.Exclamation)
            txtInvoice.Focus()
        ElseIf lines.Count = 0 Then
            MsgBox("Unable to save, no adjustment found", MsgBoxStyle.Exclamation)
        ElseIf lines.Any(Function(row) Not recordexist(row("ADJNO").ToString.ToUpper.Trim, "ADJ", "ADJNO")) Then
            MsgBox("Unable to save, invalid adjustment code found", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "INVOICE_ADJ", "INVADJNO", "POSTINGL", "1") Then
            MsgBox("Unable to save, adjustment already posted", MsgBoxStyle.Exclamation)
        ElseIf txtNo.Enabled And recordexist(no(), "INVOICE_ADJ", "INVADJNO") Then
            MsgBox("Unable to save, adjustment no already exist", MsgBoxStyle.Exclamation)
        Else
            save()
        End If
        EntryLines.keep(datainvadj)
    End Sub

    ''' <summary>
    ''' Replaces every line of the memo with the grid's rows, numbered from 1.
    ''' </summary>
    Sub save()
        Try
            Dim iadj As New InvoiceAdjustmentsDao
            iadj.delete(no())
            Dim i As Integer = 0
            For Each row As DataRow In lines()
                i += 1
                dao.executeSP("INVADJADD", New Dictionary(Of String, Object) From {
                    {"@INVADJNO", no()}, {"@NUM", i}, {"@ADJDATE", Format(date1.Value, "yyyy-MM-dd")}, {"@ADJ_TYPE", txtType.Text},
                    {"@DOCNO", txtDocNo.Text.ToUpper.Trim}, {"@INVOICE", txtInvoice.Text.ToUpper.Trim},
                    {"@ADJNO", row("ADJNO").ToString.ToUpper.Trim}, {"@AMOUNT", Val(row("AMOUNT").ToString)},
                    {"@REMARKS", row("REMARKS").ToString}, {"@USERID", UserId}, {"@USERNAME", UserName}})
            Next
            txtNo.Enabled = False
            LoadINVADJ()
            MsgBox("Adjustments saved", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If recordexist(no(), "INVOICE_ADJ", "INVADJNO") = False Then
            MsgBox("No record found to post, save first", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "INVOICE_ADJ", "INVADJNO", "POSTINGL", "1") Then
            MsgBox("Adjustments # " & no() & " is already posted", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Post adjustments # " & no() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                dao.executeSP("INVADJPOST", New Dictionary(Of String, Object) From {{"@INVADJNO", no()}, {"@USERID", UserId}, {"@USERNAME", UserName}})
                MsgBox("Adjustments posted", MsgBoxStyle.Information)
                blank()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If recordexist(no(), "INVOICE_ADJ", "INVADJNO") = False Then
            MsgBox("No record found to print, save first", MsgBoxStyle.Exclamation)
        Else
            With frmInvoiceAdjPrint
                .Visible = True
                .BringToFront()
                .Print(no())
            End With
        End If
    End Sub

    ''' <summary>
    ''' A new memo of the same type.
    ''' </summary>
    Sub blank()
        txtNo.Text = ""
        txtNo.Enabled = True
        txtDocNo.Text = ""
        txtInvoice.Text = ""
        txtCustName.Text = ""
        date1.Value = Date.Now
        LoadINVADJ()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        blank()
        txtNo.Focus()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub
End Class
