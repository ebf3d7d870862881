Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
''' <summary>
''' Shows the return credit memo report for one invoice in a child window of frmMain and lets the
''' user print or close it. Print loads the RETURNS_CM template from the CR_Template folder beside
''' the executable. It sets the INVOICE value on both the document and the viewer CR. The print
''' button prints whatever document Print last loaded. Closing the form detaches the viewer and then
''' closes and disposes that document.
''' </summary>
Public Class frmReturnCMPrint

    Dim Cparams As New CrystalDecisions.Shared.ParameterFields
    Dim Cparam As New CrystalDecisions.Shared.ParameterField
    Dim CParamVal As New CrystalDecisions.Shared.ParameterDiscreteValue


    Dim CRSource As New CrystalDecisions.CrystalReports.Engine.ReportDocument

    Private Sub frmReturnCMPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opens as a child window of frmMain.
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
    End Sub

    'Report Name Parameters 
    Public Sub Print(ByVal valInv As String)

        Cparam.Name = "INVOICE"
        ' Surrounding spaces are dropped, so " 1001 " becomes "1001".
        CParamVal.Value = Trim(valInv)
        ' The shared fields are cleared before refilling, so a repeat call replaces the invoice
        ' value instead of adding another.
        Cparam.CurrentValues.Clear()
        Cparam.CurrentValues.Add(CParamVal)

        Cparams.Clear()
        Cparams.Add(Cparam)
        CRSource.Load(Application.StartupPath.ToString & "\CR_Template\RETURNS_CM.rpt")
        CRSource.Refresh()
        CRSource.SetParameterValue("INVOICE", Trim(valInv))

        CR.ReportSource = CRSource
        CR.ParameterFieldInfo = Cparams
        CR.Refresh()

    End Sub

    ''' <summary>
    ''' Prints one uncollated copy of all pages of the report loaded by Print.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            CRSource.PrintToPrinter(1, False, 0, 0)
            MsgBox("Data has been send to printer", vbInformation)
        Catch ex As Exception
            ' Printing errors are shown in a message box and are not rethrown.
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub frmReturnCMPrint_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The viewer is detached before the document it displays is closed and disposed.
        CR.ReportSource = Nothing
        CRSource.Close()
        CRSource.Dispose()
    End Sub
    

End Class
