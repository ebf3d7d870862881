''' <summary>
''' A posted return, read only: type its invoice number and press Enter. Print shows its credit memo.
''' </summary>
Public Class frmReturnPosted
    Dim dao As New BaseDao

    Private Sub frmReturnPosted_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    ''' <summary>
    ''' The posted state is read again on each call, so nothing is cached between lookups.
    ''' </summary>
    Private Function posted() As Boolean
        Return recordIsPosted(no(), "RETURNS", "INVOICE", "POSTED", "1")
    End Function

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The head is loaded first, then the lines, then TotalCost, which sums the lines just
            ' bound.
            loadhead()
            LoadItem()
            TotalCost()
        End If
    End Sub

    Public Sub loadhead()
        txtInfo.Text = ""
        ' A typed number that is not posted warns and leaves the header empty; a blank number
        ' skips the warning and queries with "".
        If no() <> "" And Not posted() Then
            MsgBox("No posted return # " & no(), MsgBoxStyle.Exclamation)
            Return
        End If
        Dim head As DataTable = dao.querySP("selectreturnhead", New Dictionary(Of String, Object) From {{"@invoice", no()}})
        If head.Rows.Count > 0 Then
            With head.Rows(0)
                txtInfo.Text = .Item("custcode") & " " & .Item("custname") & " / " & .Item("smcode") & " " & .Item("smname") &
                    " / returned " & Format(.Item("returndate"), "MM/dd/yyyy")
            End With
        End If
    End Sub

    ''' <summary>The lines of the posted return; an unposted number shows none.</summary>
    Public Sub LoadItem()
        ' An unposted number queries with "" instead, so its lines are not shown.
        data.DataSource = dao.querySP("selectreturnitem", New Dictionary(Of String, Object) From {{"@invoice", If(posted(), no(), "")}})
    End Sub

    Public Sub TotalCost()
        Dim lines As DataTable = data.DataSource
        ' DBNull amounts count as 0 through Val; 1234.5 shows as "1,234.50".
        txtTotal.Text = Format(lines.Select().Sum(Function(row) Val(row("TOT_PRICE") & "")), "#,##0.00")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Only a posted return's credit memo can be printed from here.
        If posted() = False Then
            MsgBox("No posted return # " & no(), MsgBoxStyle.Exclamation)
        Else
            With frmReturnCMPrint
                .Visible = True
                .BringToFront()
                .Print(no())
            End With
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
