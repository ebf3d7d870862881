' Loads a Crystal Reports template from the CR_Template folder under the startup path, points
' every table of the report and its subreports at the database in the connection settings, and
' shows it in a viewer with the given parameters. The ReportDocument is kept in a field, so
' printToPrinter prints whatever Generate last loaded and must be called after it. The document is
' closed and disposed when the viewer is disposed.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Public Class ReportUtil
    Private CDoc As New ReportDocument
    Private crtableLogoninfos As New TableLogOnInfos
    Private crtableLogoninfo As New TableLogOnInfo
    Private crConnectionInfo As New ConnectionInfo
    Private CrTables As Tables
    Private CrTable As CrystalDecisions.CrystalReports.Engine.Table

    ''' <summary>
    ''' Each dictionary entry becomes one discrete value, converted to String, under its key as the
    ''' parameter name. Errors are shown in a message box and not rethrown, so the caller cannot
    ''' tell a failed load from a good one.
    ''' </summary>
    Public Sub Generate(template As String, params As Dictionary(Of String, Object), viewer As CrystalReportViewer)


        Try
            Dim pv As New ParameterFields
            For Each key As String In params.Keys
                Dim value As String = params(key)
                Dim param As New ParameterField
                param.Name = key
                Dim dv As Object = New ParameterDiscreteValue
                dv.Value = value
                param.CurrentValues.Add(dv)
                pv.Add((param))
            Next


            ' template is the file name without the .rpt extension.
            CDoc.Load(Application.StartupPath.ToString & "\CR_Template\" & template & ".rpt")
            With crConnectionInfo
                .ServerName = connection.server
                .DatabaseName = connection.db
                .UserID = connection.user
                .Password = connection.pass.ToString.Trim
            End With
            ' Each subreport table gets its own log-on info with the shared connection info put
            ' in; the main report's tables get the same treatment below.
            For Each report As ReportDocument In CDoc.Subreports
                For Each reportTable As CrystalDecisions.CrystalReports.Engine.Table In report.Database.Tables
                    Dim tableLogonInfo As TableLogOnInfo = reportTable.LogOnInfo
                    tableLogonInfo.ConnectionInfo = crConnectionInfo
                    reportTable.ApplyLogOnInfo(crtableLogoninfo)
                    reportTable.ApplyLogOnInfo(tableLogonInfo)
                Next
            Next


            CrTables = CDoc.Database.Tables
            For Each CrTable In CrTables
                crtableLogoninfo = CrTable.LogOnInfo
                crtableLogoninfo.ConnectionInfo = crConnectionInfo
                CrTable.ApplyLogOnInfo(crtableLogoninfo)
            Next

            viewer.ReportSource = CDoc
            ' Removing before adding keeps a single closeReport handler when Generate runs again
            ' with the same viewer.
            RemoveHandler viewer.Disposed, AddressOf closeReport
            AddHandler viewer.Disposed, AddressOf closeReport

            viewer.ParameterFieldInfo = pv
            viewer.Refresh()


        Catch ex As Exception
            If ex.InnerException Is Nothing Then
                MsgBox(ex.Message.ToString)
            Else
                MsgBox(ex.Message.ToString & " " & ex.InnerException.Message.ToString)
            End If

        End Try
    End Sub

    ''' <summary>Releases the report when its viewer goes with its screen.</summary>
    Private Sub closeReport(sender As Object, e As EventArgs)
        CDoc.Close()
        CDoc.Dispose()
    End Sub

    Public Function printToPrinter() As Boolean
        Dim mSuccess As Object = False
        Try

            ' Prints one copy, not collated; a page range of 0 to 0 tells Crystal to print all
            ' pages. The result is True only when this call does not throw.
            CDoc.PrintToPrinter(1, False, 0, 0)
            mSuccess = True
            MsgBox("Data has been send to printer", MsgBoxStyle.Information)

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
        Return mSuccess
    End Function
    ''' <summary>
    ''' Hides the group tree button, the parameter panel button and the tool panel; a Nothing viewer
    ''' is ignored.
    ''' </summary>
    Public Shared Sub FormatViewer(viewer As CrystalReportViewer)
        If IsNothing(viewer) Then
            Return
        End If
        viewer.ShowGroupTreeButton = False
        viewer.ShowParameterPanelButton = False
        viewer.ToolPanelView = ToolPanelViewType.None

    End Sub


End Class
