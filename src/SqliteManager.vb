' Wraps one connection to local.s3db inside the localDS folder. Callers open it with
' openConnection, run getDataTable or executeNonQuery, and then call closeConnection;
' ReferenceUtil opens at the start of a call and closes in Finally. Every query builds a new
' command on the same connection.
Imports System.Data.SQLite
Public Class SqliteManager
    Private localDb As String = "local.s3db"
    Private mConn As SQLiteConnection

    Public Sub New()
        mConn = New SQLiteConnection("Data Source=" & localDS & "\" & localDb)
    End Sub
    Public Sub openConnection()
        Try
            ' The local file and its tables are made on first use: ReferenceUtil's REFERENCE cache
            ' and LocalSetupDao's SETUP.
            IO.Directory.CreateDirectory(localDS)
            mConn.Open()
            ' Both CREATE statements run as one command text separated by a semicolon, and IF NOT
            ' EXISTS leaves existing tables as they are on later opens.
            executeNonQuery("CREATE TABLE IF NOT EXISTS REFERENCE (ID INTEGER PRIMARY KEY, NAME TEXT, REFERENCE TEXT); " &
                            "CREATE TABLE IF NOT EXISTS SETUP (NAME TEXT PRIMARY KEY, LABEL TEXT, DESCRIPTION TEXT, TEXT_VALUE TEXT, GROUP_NAME TEXT)")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub closeConnection()
        Try
            mConn.Close()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs the SQL as given and loads every returned row into a new DataTable, closing the reader
    ''' before returning.
    ''' </summary>
    Public Function getDataTable(sql As String) As DataTable
        Dim mTable As New DataTable
        Try
            Dim mSql As New SQLiteCommand(sql, mConn)
            Dim mre As SQLiteDataReader = mSql.ExecuteReader
            mTable.Load(mre)
            mre.Close()

        Catch ex As Exception
            Throw ex
        End Try
        Return mTable
    End Function
    Public Sub executeNonQuery(sql As String)
        Try
            Dim mSql As New SQLiteCommand(sql, mConn)
            mSql.ExecuteNonQuery()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub executeNonQuery(sql As String, parameters As Dictionary(Of String, Object))
        Try
            Dim mSql As New SQLiteCommand(sql, mConn)
            If parameters IsNot Nothing Then
                For Each parameter As KeyValuePair(Of String, Object) In parameters
                    mSql.Parameters.AddWithValue(parameter.Key, parameter.Value)
                Next
            End If
            mSql.ExecuteNonQuery()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

End Class
