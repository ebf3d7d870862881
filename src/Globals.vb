Imports System.Data.SqlClient
Imports CrystalDecisions.Windows.Forms
''' <summary>
''' The signed-in user, the shared command objects that many forms use, and the lookups that
''' check a value in a table. Every lookup passes the value as a parameter.
''' </summary>
Public Module Globals

    Public UserId As String
    Public UserName As String
    Public localDS As String

    Public SQLCommand As SqlCommand
    Public DA As SqlDataAdapter
    Public DS As DataSet
    Public DR As SqlDataReader
    Public DataReader As SqlDataReader

    ''' <summary>
    ''' True when the user's group holds the action on the object code (USER_ACCESS). A refusal
    ''' shows nothing; the caller simply does not open its screen.
    ''' </summary>
    Public Function Access(ByVal userId As String, ByVal code As String, ByVal action As String) As Boolean
        Try
            OpenConn()
            Dim command As New SqlCommand("USER_ACCESS", conn)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.AddWithValue("@USERID", userId)
            command.Parameters.AddWithValue("@OBJECT_CODE", code)
            command.Parameters.AddWithValue("@ACTION", action)
            Dim count As Integer = command.ExecuteScalar()
            Return count > 0
        Finally
            conn.Close()
        End Try
    End Function

    Private Function countRows(ByVal table As String, ByVal where As String, ByVal values() As String, Optional ByVal mConn As SqlConnection = Nothing) As Integer
        Dim own As Boolean = mConn Is Nothing
        If own Then
            OpenConn()
            mConn = conn
        End If
        Try
            Dim command As New SqlCommand("SELECT COUNT(*) FROM " & table & " WHERE " & where, mConn)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return command.ExecuteScalar()
        Finally
            If own Then mConn.Close()
        End Try
    End Function

    Public Function recordexist(ByVal value As String, ByVal table As String, ByVal field As String, Optional ByVal mConn As SqlConnection = Nothing) As Boolean
        Return countRows(table, field & " = @p0", {value}, mConn) > 0
    End Function

    Public Function recordIsPosted(ByVal value As String, ByVal table As String, ByVal keyField As String, ByVal postField As String, ByVal postValue As String) As Boolean
        Return countRows(table, keyField & " = @p0 AND " & postField & " = @p1", {value, postValue}) > 0
    End Function

    ''' <summary>
    ''' True when another record than excludeValue already uses the value.
    ''' </summary>
    Public Function recordInUsed(ByVal value As String, ByVal table As String, ByVal field As String, ByVal excludeValue As String, ByVal excludeField As String) As Boolean
        Return countRows(table, field & " = @p0 AND " & excludeField & " <> @p1", {value, excludeValue}) > 0
    End Function

    Public Function quotErr(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    ''' <summary>
    ''' Puts *, %, [ and ] in brackets, so that a row filter's LIKE matches them as typed.
    ''' </summary>
    Public Function escapeLike(ByVal s As String) As String
        Return System.Text.RegularExpressions.Regex.Replace(s, "[*%\[\]]", "[$0]")
    End Function

    ''' <summary>
    ''' The highest discount allowed for a module at a discount level (MAX_DISCOUNT); none set gives 0.
    ''' </summary>
    Public Function GetMaxDiscount(ByVal moduleNo As Integer, ByVal level As Integer) As Double
        Try
            OpenConn()
            Dim command As New SqlCommand("SELECT RATE FROM MAX_DISCOUNT WHERE MODULE = @MODULE AND DISC_LEVEL = @LEVEL", conn)
            command.Parameters.AddWithValue("@MODULE", moduleNo)
            command.Parameters.AddWithValue("@LEVEL", level)
            Return Val(command.ExecuteScalar() & "")
        Finally
            conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' True when the product is marked active (LOCKNA '1', frmProduct's "Activate Product").
    ''' </summary>
    Public Function isProductActive(ByVal pcode As String) As Boolean
        Return countRows("PRODUCT", "PCODE = @p0 AND LOCKNA = @p1", {pcode, "1"}) > 0
    End Function

    Public Sub FormatViewer(ByVal viewer As CrystalReportViewer)
        ReportUtil.FormatViewer(viewer)
    End Sub

End Module
