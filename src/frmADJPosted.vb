''' <summary>
''' A posted credit or debit memo, read only: type its number and press Enter, or browse the posted
''' memos of txtType (frmADJpostedView). Print shows it through frmAdjPrint.
''' </summary>
Public Class frmADJPosted
    Dim dao As New BaseDao

    Private Sub frmADJPosted_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
    End Sub

    ''' <summary>
    ''' Every lookup on this screen uses this form of the number, upper-cased and trimmed.
    ''' </summary>
    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    Private Function posted() As Boolean
        ' Only a row with POSTINGL '1' counts; a missing number gives False as well.
        Return recordIsPosted(no(), "INVOICE_ADJ", "INVADJNO", "POSTINGL", "1")
    End Function

    Private Function head() As DataRow
        ' An unposted number is never sent; the blank key goes instead, so an unposted memo's head
        ' is not read here.
        Dim t As DataTable = dao.querySP("INVADJSELECTHEAD", New Dictionary(Of String, Object) From {{"@INVADJNO", If(posted(), no(), "")}})
        ' Nothing when no row comes back; LoadADJ and LoadHead both check for it.
        Return If(t.Rows.Count > 0, t.Rows(0), Nothing)
    End Function

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' And evaluates both sides, so posted() queries even for a blank number; the loads run
            ' after the warning either way.
            If no() <> "" And Not posted() Then MsgBox("No posted adjustments # " & no(), MsgBoxStyle.Exclamation)
            LoadADJ()
            LoadHead()
        End If
    End Sub

    ''' <summary>
    ''' The memo's lines with its document, invoice and customer; an unposted or blank number shows
    ''' none.
    ''' </summary>
    Public Sub LoadADJ()
        datainvadj.DataSource = dao.querySP("INVADJSELECTITEM", New Dictionary(Of String, Object) From {{"@INVADJNO", If(posted(), no(), "")}})
        ' head() calls posted() again, so one Enter queries the posted flag several times across
        ' LoadADJ and LoadHead.
        Dim row As DataRow = head()
        txtDocNo.Text = If(row Is Nothing, "", row("DOCNO").ToString)
        txtInvoice.Text = If(row Is Nothing, "", row("INVOICE").ToString)
        txtCustName.Text = If(row Is Nothing, "", row("CUSTNAME").ToString)
    End Sub

    Public Sub LoadHead()
        Dim row As DataRow = head()
        If row IsNot Nothing Then
            ' ADJDATE is shown as month/day/year.
            txtDate.Text = Format(row("ADJDATE"), "MM/dd/yyyy")
            txtType.Text = row("ADJ_TYPE").ToString
        Else
            ' txtType keeps its last value here, so the browse button still opens the previously
            ' shown type.
            txtDate.Text = ""
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        With frmADJpostedView
            .txtType.Text = txtType.Text
            .Visible = True
            .BringToFront()
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Checks the number now typed, not the memo on screen, since txtNo may have changed since
        ' it was loaded.
        If posted() = False Then
            MsgBox("No posted adjustments # " & no(), MsgBoxStyle.Exclamation)
        Else
            With frmAdjPrint
                .Visible = True
                .BringToFront()
                .Print(no())
            End With
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
