''' <summary>
''' The deposit slip of one deposit, on the deposit form (report template) stored with it.
''' </summary>
Public Class frmDepositPrint
    Dim report As New ReportUtil

    Private Sub frmDepositPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
    End Sub

    Public Sub Print(ByVal reference As String)
        Dim depositForm As String = New DepositDao().getDepositForm(reference)
        If String.IsNullOrEmpty(depositForm) Then
            MsgBox("Deposit " & reference & " has no deposit form", MsgBoxStyle.Exclamation)
        Else
            Dim params As New Dictionary(Of String, Object)
            params.Add("REFERENCE", reference)
            report.Generate(depositForm, params, CR)
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        report.printToPrinter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
