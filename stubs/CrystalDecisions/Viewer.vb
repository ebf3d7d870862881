' A stand-in for the Crystal Reports runtime, which no registry serves; it renders nothing.
' The viewer shows, as text, the template's file name, the connection and each parameter's value.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>
    ''' Only None is defined here; the Crystal Reports enum also has GroupTree and ParameterPanel.
    ''' </summary>
    Public Enum ToolPanelViewType
        None = 0
    End Enum

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly box As New TextBox With {.Multiline = True, .ReadOnly = True,
            .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill}
        Private source As Object
        Private fields As ParameterFields

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean = True
        Public Property ShowCopyButton As Boolean = True
        Public Property ShowExportButton As Boolean = True
        Public Property ShowGroupTreeButton As Boolean = True
        Public Property ShowParameterPanelButton As Boolean = True
        Public Property ShowPrintButton As Boolean = True
        Public Property ToolPanelView As ToolPanelViewType
        Public ReadOnly Property ZoomLevel As Integer = 100

        Public Sub New()
            Controls.Add(box)
        End Sub

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(value As Object)
                source = value
                ShowText()
            End Set
        End Property

        Public Property ParameterFieldInfo As ParameterFields
            Get
                Return fields
            End Get
            Set(value As ParameterFields)
                fields = value
                ShowText()
            End Set
        End Property

        ''' <summary>
        ''' Only stores the level in ZoomLevel; the text shown does not change, while the Crystal
        ''' Reports viewer rescales the page.
        ''' </summary>
        Public Sub Zoom(ZoomLevel As Integer)
            _ZoomLevel = ZoomLevel
        End Sub

        Public Overrides Sub Refresh()
            ShowText()
            MyBase.Refresh()
        End Sub

        ''' <summary>The text shown in place of the report.</summary>
        Public ReadOnly Property ReportText As String
            Get
                Return box.Text
            End Get
        End Property

        Private Sub ShowText()
            Dim lines As New List(Of String)
            Dim doc = TryCast(source, ReportDocument)
            If doc IsNot Nothing Then
                lines.Add("Report: " & doc.FileName.Split("\"c, "/"c).Last())
                For Each t As Table In doc.Database.Tables
                    With t.LogOnInfo.ConnectionInfo
                        If .ServerName <> "" OrElse .DatabaseName <> "" Then lines.Add("Connection: " & .ServerName & " / " & .DatabaseName)
                    End With
                Next
            End If
            If fields IsNot Nothing Then
                For Each f As ParameterField In fields
                    lines.Add(f.Name & " = " & String.Join(", ", f.CurrentValues.Select(Function(v) Convert.ToString(v.Value))))
                Next
            End If
            box.Text = String.Join(Environment.NewLine, lines)
        End Sub
    End Class

End Namespace
