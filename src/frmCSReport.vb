''' <summary>
''' Shows the CS report inside the main MDI window: loading formats the CRcs viewer, Print fills it
''' through the shared reportHelper, and the buttons close the form or send output to a printer.
''' </summary>
Public Class frmCSReport
    Dim reportHelper As ReportUtil = New ReportUtil

    Private Sub frmCSReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CRcs)

    End Sub

    Public Sub Print(valcs As String)
        Dim parameters As New Dictionary(Of String, Object)
        parameters.Add("csno", valcs)
        parameters.Add("user", Globals.UserName.Trim)
        reportHelper.Generate("CS", parameters, CRcs)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' This goes through the same helper instance that Print used for Generate.
        reportHelper.printToPrinter()
    End Sub
End Class
