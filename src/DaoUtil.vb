Module DaoUtil

    Public Sub addAuditUserFieldsOnParameters(command As SqlClient.SqlCommand, save As Boolean)
        If save Then
            command.Parameters.AddWithValue("@CREATED_BY", UserId)
        Else
            command.Parameters.AddWithValue("@MODIFIED_BY", UserId)
        End If
    End Sub


End Module
