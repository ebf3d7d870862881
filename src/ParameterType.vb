''' <summary>
''' One row of PARAMETER_TYPE: how a report parameter is asked (TYPE_STRING, TYPE_DATE, ...).
''' </summary>
Public Class ParameterType
    Public Property ID As Integer
    Public Property TYPE As String

    Public Sub New(ByVal id As Integer, ByVal type As String)
        Me.ID = id
        Me.TYPE = type
    End Sub
End Class
