''' <summary>
''' Posts a saved return: its lines go back into stock, good or bad by their type, and the return
''' can no longer change. Print shows its credit memo (frmReturnCMPrint).
''' </summary>
Public Class frmReturnPost
    ''' <summary>
    ''' A single BaseDao serves every query and the posting call of this form.
    ''' </summary>
    Dim dao As New BaseDao

    Private Sub frmReturnPost_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    ''' <summary>
    ''' Every lookup and the posting use this upper-cased, trimmed number.
    ''' </summary>
    Private Function no() As String
        Return txtNO.Text.ToString.ToUpper.Trim
    End Function

    Private Sub txtNO_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNO.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The order matters: TotalCost sums the lines loadITem has just bound.
            LoadInvoice()
            loadITem()
            TotalCost()
        End If
    End Sub

    ''' <summary>The customer, agent and return date of the return in txtNO.</summary>
    Public Sub LoadInvoice()
        ' Cleared first so an unknown number leaves no stale header.
        txtInfo.Text = ""
        Dim head As DataTable = dao.querySP("selectreturnhead", New Dictionary(Of String, Object) From {{"@invoice", no()}})
        If head.Rows.Count > 0 Then
            With head.Rows(0)
                ' " / POSTED" is appended only when the posted column reads "1".
                txtInfo.Text = .Item("custcode") & " " & .Item("custname") & " / " & .Item("smcode") & " " & .Item("smname") &
                    " / returned " & Format(.Item("returndate"), "MM/dd/yyyy") & If(.Item("posted").ToString = "1", " / POSTED", "")
            End With
        End If
    End Sub

    Public Sub loadITem()
        data.DataSource = dao.querySP("selectreturnitem", New Dictionary(Of String, Object) From {{"@invoice", no()}})
    End Sub

    Public Sub TotalCost()
        ' Expects the DataTable bound by loadITem; DBNull amounts count as 0 through Val, and
        ' 1234.5 shows as "1,234.50".
        Dim lines As DataTable = data.DataSource
        txtTotal.Text = Format(lines.Select().Sum(Function(row) Val(row("TOT_PRICE") & "")), "#,##0.00")
    End Sub

    Public Sub Print(ByVal invoice As String)
        With frmReturnCMPrint
            .Visible = True
            .BringToFront()
            .Print(invoice)
        End With
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Checked in order: a blank number, an unsaved return, an already posted one, then the
        ' user must confirm with OK.
        If no() = "" Then
            MsgBox("Invoice is required", MsgBoxStyle.Exclamation)
        ElseIf recordexist(no(), "RETURNS", "INVOICE") = False Then
            MsgBox("Return not found, please save the record first", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "RETURNS", "INVOICE", "POSTED", "1") Then
            MsgBox("Return # " & no() & " is already posted", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Post return # " & no() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                ' The checker, approver and remark go in upper-cased and trimmed, together with
                ' the current user's id and name.
                dao.executeSP("RETURN_POST", New Dictionary(Of String, Object) From {{"@INVOICE", no()},
                    {"@CHECKBY", txtCheckBy.Text.ToUpper.Trim}, {"@APPROVEBY", txtApproveBy.Text.ToUpper.Trim},
                    {"@HREMARK", txtRemark.Text.ToUpper.Trim}, {"@USERID", UserId}, {"@USERNAME", UserName}})
                MsgBox("Return posted", MsgBoxStyle.Information)
                ' The head is reloaded so POSTED shows; the lines are not reloaded.
                LoadInvoice()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Printing needs a saved return but does not need it to be posted.
        If recordexist(no(), "RETURNS", "INVOICE") = False Then
            MsgBox("No record found to print, save first", MsgBoxStyle.Exclamation)
        Else
            Print(no())
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
