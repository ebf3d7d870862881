''' <summary>
''' A posted delivery receiving, read only: type its number and press Enter.
''' </summary>
Public Class frmReceivingPosted
    ''' <summary>
    ''' The one data access object for the header and line queries.
    ''' </summary>
    Dim dao As New BaseDao

    Private Sub frmReceivingPosted_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    Private Function posted() As Boolean
        ' Re-asked on every call, so each load sees the current posted state.
        Return recordIsPosted(no(), "RECEIVING", "INVOICE", "POSTED", "1")
    End Function

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            loadhead()
            LoadItem()
        End If
    End Sub

    Public Sub loadhead()
        ' Only a posted number is sent. Otherwise "" goes in its place.
        Dim head As DataTable = dao.querySP("RECEIVING_SELECT_HEAD", New Dictionary(Of String, Object) From {{"@INVOICE", If(posted(), no(), "")}})
        ' The warning appears only when a number was typed and nothing came back.
        If no() <> "" And head.Rows.Count = 0 Then MsgBox("No posted receiving # " & no(), MsgBoxStyle.Exclamation)
        ' Every field below depends on found, so a refused number clears what was shown before.
        Dim found As Boolean = head.Rows.Count > 0
        txtDate.Text = If(found, Format(head.Rows(0)("INVDATE"), "MM/dd/yyyy"), "")
        txtLocation.Text = If(found, head.Rows(0)("LOCATION").ToString, "")
        txtSupplier.Text = If(found, head.Rows(0)("SPCODE").ToString & " " & head.Rows(0)("SPNAME").ToString, "")
        txtType.Text = If(found, head.Rows(0)("RECEIVING_TYPE").ToString, "")
    End Sub

    Public Sub LoadItem()
        ' Guarded the same way as loadhead, independent of whether the header was found.
        Dim lines As DataTable = dao.querySP("RECEIVING_SELECT_ITEM", New Dictionary(Of String, Object) From {{"@INVOICE", If(posted(), no(), "")}})
        data.DataSource = lines
        ' A null or non-numeric TOT_COST counts as 0.
        txtTotal.Text = Format(lines.Rows.Cast(Of DataRow).Sum(Function(row) Val(row("TOT_COST").ToString)), "#,##0.00")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
