' Loads the ADJ.rpt Crystal Reports template for one INVADJNO value, points the report's tables at
' the connection held in server, db, user and pass, and shows it in the CRadj viewer inside
' frmMain. Print must run before Button2, because Button2 sends the same loaded CDoc to the
' printer. Closing the form detaches the document from the viewer and disposes it.
Imports CrystalDecisions.Shared
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports CrystalDecisions.Windows.Forms

Public Class frmAdjPrint
    ''' <summary>
    ''' These are per-form fields, so a second Print on the open form clears the value and the
    ''' parameter it added before.
    ''' </summary>
    Dim Cparam As New ParameterField
    Dim CparamS As New ParameterFields
    Dim CparamVal As New ParameterDiscreteValue
    Dim CDoc As New ReportDocument
    Dim crtableLogoninfos As New TableLogOnInfos
    Dim crtableLogoninfo As New TableLogOnInfo
    Dim crConnectionInfo As New ConnectionInfo
    Dim CrTables As Tables
    Dim CrTable As Table

    Private Sub frmAdjPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        FormatViewer(CRadj)
    End Sub

    Private Sub frmAdjPrint_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The viewer lets go of CDoc before CDoc is closed and disposed.
        CRadj.ReportSource = Nothing
        CDoc.Close()
        CDoc.Dispose()
    End Sub

    Public Sub Print(ByVal cval As String)
        Try

            Cparam.Name = "INVADJNO"
            CparamVal.Value = Trim(cval)
            Cparam.CurrentValues.Clear()
            Cparam.CurrentValues.Add(CparamVal)
            CparamS.Clear()
            CparamS.Add(Cparam)

            CDoc.Load(Application.StartupPath.ToString & "\CR_Template\ADJ.rpt")

            With crConnectionInfo
                .ServerName = server
                .DatabaseName = db
                .UserID = user
                .Password = pass.ToString.Trim
            End With

            CDoc.Refresh()
            CDoc.SetParameterValue("INVADJNO", Trim(cval))
            CrTables = CDoc.Database.Tables
            ' Each table in the template gets the same connection info; otherwise it keeps the
            ' logon stored in the template.
            For Each CrTable In CrTables
                crtableLogoninfo = CrTable.LogOnInfo
                crtableLogoninfo.ConnectionInfo = crConnectionInfo
                CrTable.ApplyLogOnInfo(crtableLogoninfo)
            Next

            CRadj.ReportSource = CDoc
            CRadj.ParameterFieldInfo = CparamS
            CRadj.Refresh()
        Catch ex As Exception
            ' On any failure the viewer keeps whatever source it had before.
            MsgBox(ex.Message, vbExclamation)
        End Try
    End Sub
    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ' Prints one copy, uncollated, with pages 0 to 0 meaning all pages. If Print never
            ' loaded a report, the error message is shown instead.
            CDoc.PrintToPrinter(1, False, 0, 0)
            MsgBox("Data has been send to printer", vbExclamation)
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)
        End Try
    End Sub
End Class
