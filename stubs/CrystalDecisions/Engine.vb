' A stand-in for the Crystal Reports runtime, which no registry serves; it renders nothing.
' A report keeps its template path, its tables' logon and how often it was sent to print.
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        ''' <summary>The path given to Load (not opened or checked).</summary>
        Public ReadOnly Property FileName As String = ""
        Public ReadOnly Property Database As New Database
        ''' <summary>Always empty: no template is read.</summary>
        Public ReadOnly Property Subreports As New List(Of ReportDocument)
        ''' <summary>How many times PrintToPrinter was called; nothing is printed.</summary>
        Public ReadOnly Property PrintCount As Integer

        Public Sub Load(path As String)
            _FileName = path
            ' One table stands for the template's data, so logon info can be applied to it.
            Database.Tables.Clear()
            Database.Tables.Add(New Table)
        End Sub

        Public Sub Refresh()
        End Sub

        Public Sub PrintToPrinter(Copies As Integer, Collate As Boolean, StartPageN As Integer, EndPageN As Integer)
            _PrintCount += 1
        End Sub

        ''' <summary>Keeps the value under the parameter's name.</summary>
        Public Sub SetParameterValue(name As String, value As Object)
            parameterValues(name) = value
        End Sub
        Private ReadOnly parameterValues As New Dictionary(Of String, Object)

        ''' <summary>Forgets the template, its tables and its values.</summary>
        Public Sub Close()
            _FileName = ""
            Database.Tables.Clear()
            parameterValues.Clear()
        End Sub

        Public Sub Dispose()
            Close()
        End Sub
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    Public Class Tables
        Inherits List(Of Table)
    End Class

    Public Class Table
        Private applied As New TableLogOnInfo

        ''' <summary>A copy of the applied logon: changing it has no effect until ApplyLogOnInfo.</summary>
        Public ReadOnly Property LogOnInfo As TableLogOnInfo
            Get
                Return Copy(applied)
            End Get
        End Property

        Public Sub ApplyLogOnInfo(logOnInfo As TableLogOnInfo)
            applied = Copy(logOnInfo)
        End Sub

        Private Shared Function Copy(info As TableLogOnInfo) As TableLogOnInfo
            Dim c As New TableLogOnInfo
            If info IsNot Nothing AndAlso info.ConnectionInfo IsNot Nothing Then
                With info.ConnectionInfo
                    c.ConnectionInfo.ServerName = .ServerName
                    c.ConnectionInfo.DatabaseName = .DatabaseName
                    c.ConnectionInfo.UserID = .UserID
                    c.ConnectionInfo.Password = .Password
                End With
            End If
            Return c
        End Function
    End Class

End Namespace
