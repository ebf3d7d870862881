''' <summary>
''' Return loading: takes one invoice back off its posted loading summary, with its receivable, so
''' that it can be loaded again. An invoice with a collection or a remittance stays.
''' </summary>
Public Class frmCancelLoading

    ''' <summary>
    ''' Load only docks the form in the main window; nothing is shown until an invoice number is
    ''' typed and Enter is pressed.
    ''' </summary>
    Private Sub frmCancelLoading_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    ''' <summary>
    ''' Every check and the stored procedure read the invoice number through this, so all of them
    ''' see the same upper-cased, trimmed text.
    ''' </summary>
    Private Function no() As String
        Return txtInvoice.Text.ToString.ToUpper.Trim
    End Function

    Private Sub txtInvoice_KeyDown(sender As Object, e As KeyEventArgs) Handles txtInvoice.KeyDown
        If e.KeyCode = Keys.Enter Then LoadInvoice()
    End Sub

    ''' <summary>Shows the summary that holds the invoice, its customer and amount.</summary>
    Sub LoadInvoice()
        ' LS_INVOICE is called with an empty @LSNO, so the lookup goes by the invoice number
        ' alone.
        Dim sale As DataTable = New BaseDao().querySP("LS_INVOICE", New Dictionary(Of String, Object) From {{"@INVOICE", no()}, {"@LSNO", ""}})
        ' Cleared first so that an unknown invoice leaves the box empty instead of still showing
        ' the previous invoice.
        txtInfo.Text = ""
        If sale.Rows.Count > 0 Then
            With sale.Rows(0)
                ' An empty LSNO reads "Not loaded"; for example LSNO 12, customer C01 SAMPLE and
                ' NETSALE 1500 give "LS 12 / C01 SAMPLE / 1,500.00".
                txtInfo.Text = If(.Item("LSNO").ToString = "", "Not loaded", "LS " & .Item("LSNO")) & " / " & .Item("CUSTCODE") & " " &
                    .Item("CUSTNAME") & " / " & Format(.Item("NETSALE"), "#,##0.00")
            End With
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If no() = "" Then
            MsgBox("Invoice is required", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "LS_HEAD", "INVOICE", "POSTED", "1") = False Then
            MsgBox("Invoice not Loaded or not posted to loading summary", MsgBoxStyle.Exclamation)
        ElseIf recordexist(no(), "CS", "INVOICE") Then
            MsgBox("Unable to return, invoice has entry in collection", MsgBoxStyle.Exclamation)
        ElseIf recordexist(no(), "RR", "INVOICE") Then
            MsgBox("Unable to return, invoice has entry in remittance", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Return invoice # " & no() & " from its loading summary?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' Declared outside the Try so the Catch can roll back; it stays Nothing if OpenConn or
            ' BeginTransaction throws, and then no rollback is tried.
            Dim tran As SqlClient.SqlTransaction = Nothing
            Try
                OpenConn()
                tran = conn.BeginTransaction
                ' The command is given the transaction because it runs on a connection that has
                ' one open.
                Dim command As New SqlClient.SqlCommand("LS_CANCEL_INVOICE", conn, tran)
                command.CommandType = CommandType.StoredProcedure
                command.Parameters.AddWithValue("@INVOICE", no())
                command.ExecuteNonQuery()
                tran.Commit()
                MsgBox("Invoice returned from loading summary", MsgBoxStyle.Information)
            Catch ex As Exception
                If tran IsNot Nothing Then tran.Rollback()
                MsgBox(ex.Message.ToString)
            Finally
                ' The shared connection is closed in every case, after either the commit or the
                ' rollback.
                conn.Close()
            End Try
            ' Reloaded whether the return worked or failed, so the info line shows the invoice's
            ' state as it now stands.
            LoadInvoice()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
