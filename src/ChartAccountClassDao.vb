''' <summary>
''' Maintains chart-of-account classes through GL_CHART_ACCOUNT_CLASS stored procedures, using
''' querySP and executeSP inherited from BaseDao. save and update both go through saveUpdate and
''' differ only in the procedure name. Writes also send the current UserId.
''' </summary>
Public Class ChartAccountClassDao

    Inherits BaseDao

    Public Function save(code As String, name As String, description As String, sortIndex As Integer) As Boolean

        Return saveUpdate("GL_CHART_ACCOUNT_CLASS_SAVE", code, name, description, sortIndex)

    End Function

    Public Function update(code As String, name As String, description As String, sortIndex As Integer) As Boolean

        Return saveUpdate("GL_CHART_ACCOUNT_CLASS_UPDATE", code, name, description, sortIndex)

    End Function

    Public Function saveUpdate(spName As String, code As String, name As String, description As String, sortIndex As Integer) As Boolean

        Dim parameters As New Dictionary(Of String, Object)

        parameters.Add("ID", code)
        parameters.Add("NAME", name)
        parameters.Add("DESCRIPTION", description)
        parameters.Add("USER", UserId)
        parameters.Add("SORT_INDEX", sortIndex)

        ' Database errors propagate out of executeSP, so reaching the next line means the
        ' procedure ran; the True result carries no other information.
        executeSP(spName, parameters)

        Return True
    End Function

    Public Function delete(code As String) As Boolean

        Dim parameters As New Dictionary(Of String, Object)

        parameters.Add("ID", code)
        parameters.Add("USER", UserId)

        executeSP("GL_CHART_ACCOUNT_CLASS_DELETE", parameters)

        Return True

    End Function


    Public Function find(code As String) As DataTable
        Dim parameters As New Dictionary(Of String, Object)

        parameters.Add("ID", code)

        Return querySP("GL_CHART_ACCOUNT_CLASS_SELECT", parameters)

    End Function

    Public Function list() As DataTable
        ' Uses the no-argument querySP overload, so no parameters are bound.
        Return querySP("GL_CHART_ACCOUNT_CLASS_LIST")
    End Function

End Class
