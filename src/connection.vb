' Keeps connection settings in module-wide globals and opens connections from them: SQL Server by
' Windows login or by user and password as LogInType picks, and dBase or Access through the Jet
' OLE DB provider. The settings must be filled in before any open call.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Module connection

    Public server As String
    Public db As String
    Public pass As String
    Public user As String
    ''' <summary>
    ''' 1 picks Windows integrated login and 2 picks user and password; any other value leaves the
    ''' connection Nothing, so the later Open call throws.
    ''' </summary>
    Public LogInType As Integer

    ' One per thread: a list screen queries on its worker thread while the screen's thread queries too.
    <ThreadStatic> Public conn As SqlConnection
    Public dbsConn As OleDbConnection

    Public AccessFile As String

    Public oleConn As OleDbConnection


    ''' <summary>
    ''' Replaces only the calling thread's conn with a newly opened connection.
    ''' </summary>
    Public Sub OpenConn()
        If LogInType = 1 Then
            conn = New SqlConnection("Integrated Security=SSPI;Persist Security Info=False; Max Pool Size=1000; initial catalog =" & db & ";data source = " & server & "")
        ElseIf LogInType = 2 Then
            conn = New SqlConnection("Data Source=" & server & ";Initial Catalog=" & db & ";User ID= " & user & "; password=" & pass & "")
        End If
        conn.Open()
    End Sub
    ''' <summary>
    ''' Builds the same connection as OpenConn but hands the new open connection to the caller to
    ''' close, leaving conn untouched.
    ''' </summary>
    Public Function getOpenConnection() As SqlConnection
        Dim mConn As SqlConnection = Nothing
        If LogInType = 1 Then
            mConn = New SqlConnection("Integrated Security=SSPI;Persist Security Info=False; Max Pool Size=1000; initial catalog =" & db & ";data source = " & server & "")
        ElseIf LogInType = 2 Then
            mConn = New SqlConnection("Data Source=" & server & ";Initial Catalog=" & db & ";User ID= " & user & "; password=" & pass & "")
        End If
        mConn.Open()
        getOpenConnection = mConn
    End Function



    Public Sub OpenDBase()

        Dim StrBaseConString As String

        StrBaseConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=Z:\;Extended Properties=dBase III"
        dbsConn = New OleDbConnection(StrBaseConString)
        dbsConn.Open()
    End Sub

    Public Sub OpenAccess()
        oleConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Trim(AccessFile) & ";Jet OLEDB:Database Password=pass;")
        oleConn.Open()
    End Sub
End Module
