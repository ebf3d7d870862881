' Hands out a reference number for an id, keeping the last one per id in the local SQLite
' REFERENCE table and getting new ones from the server's REFERENCE_SELECT stored procedure.
' getReferenceNumber reads the cached value; if recordexist reports it already used in the given
' table and field, or no row exists, it fetches from the server, inserting a missing row first. It
' keeps fetching until recordexist reports the number free, then writes that number back to the
' cache. The SQLite connection stays open for the whole call and is closed in Finally; each server
' fetch opens and closes the shared conn.
Imports System.Data.SqlClient
Module ReferenceUtil
    Public Function getReferenceNumber(id As Integer, table As String, field As String) As String
        Dim mRefNumber As String = ""
        Dim manager As New SqliteManager()
        Try
            manager.openConnection()
            Dim dt As DataTable = manager.getDataTable("SELECT * FROM REFERENCE WHERE ID = '" & id.ToString & "'")
            If dt.Rows.Count > 0 Then
                mRefNumber = dt.Rows(0)("REFERENCE")
                ' Trim is applied before recordexist and before storing, but the returned string
                ' keeps whatever spaces the cache or server gave it.
                If (recordexist(mRefNumber.Trim(), table, field)) Then
                    mRefNumber = getRefenceFromServer(id)
                End If
            Else
                mRefNumber = getRefenceFromServer(id)
                ' A new id gets its row here; updateReference below then overwrites it with the
                ' final number.
                insertReference(manager, id, table, mRefNumber)
            End If
            Dim mLoopCheck As Object = True

            ' Each pass asks the server once more; the loop ends only when recordexist returns
            ' False for the current number.
            While mLoopCheck
                If (recordexist(mRefNumber.Trim(), table, field)) Then
                    mRefNumber = getRefenceFromServer(id)
                Else
                    mLoopCheck = False
                End If
            End While

            ' The cache ends holding the trimmed form of the number returned to the caller.
            updateReference(manager, id, table, mRefNumber)

        Catch ex As Exception
            Throw ex
        Finally
            manager.closeConnection()
        End Try
        Return mRefNumber
    End Function

    Private Function getRefenceFromServer(id As Integer) As String
        Dim mRefNumber As String = ""
        Try
            OpenConn()
            Dim command As New SqlCommand("REFERENCE_SELECT", conn)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.AddWithValue("@ID", id)
            mRefNumber = command.ExecuteScalar()
        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
        Return mRefNumber
    End Function

    ''' <summary>
    ''' NAME gets the trimmed table name and ID is passed as text.
    ''' </summary>
    Private Sub insertReference(manager As SqliteManager, id As Integer, table As String, reference As String)
        Try
            manager.executeNonQuery("INSERT INTO REFERENCE (ID,NAME,REFERENCE) VALUES (@ID, @NAME, @REFERENCE)",
                                    New Dictionary(Of String, Object) From {{"@ID", id.ToString}, {"@NAME", table.Trim}, {"@REFERENCE", reference.Trim}})
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub updateReference(manager As SqliteManager, id As Integer, table As String, reference As String)
        Try
            manager.executeNonQuery("UPDATE REFERENCE SET REFERENCE = @REFERENCE WHERE ID = @ID",
                                    New Dictionary(Of String, Object) From {{"@REFERENCE", reference.Trim}, {"@ID", id.ToString}})
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Takes the same steps as getReferenceNumber and likewise opens its own SQLite and server
    ''' connections.
    ''' </summary>
    Public Function getReferenceNumberWithConnection(id As Integer, table As String, field As String) As String
        Dim mRefNumber As String = ""
        Dim manager As New SqliteManager()
        Try
            manager.openConnection()
            Dim dt As DataTable = manager.getDataTable("SELECT * FROM REFERENCE WHERE ID = '" & id.ToString & "'")
            If dt.Rows.Count > 0 Then
                mRefNumber = dt.Rows(0)("REFERENCE")
                If (recordexist(mRefNumber.Trim(), table, field)) Then
                    mRefNumber = getRefenceFromServer(id)
                End If
            Else
                mRefNumber = getRefenceFromServer(id)
                insertReference(manager, id, table, mRefNumber)
            End If
            Dim mLoopCheck As Object = True

            While mLoopCheck
                If (recordexist(mRefNumber.Trim(), table, field)) Then
                    mRefNumber = getRefenceFromServer(id)
                Else
                    mLoopCheck = False
                End If
            End While

            updateReference(manager, id, table, mRefNumber)

        Catch ex As Exception
            Throw ex
        Finally
            manager.closeConnection()
        End Try
        Return mRefNumber
    End Function

    ''' <summary>
    ''' Runs the same procedure on a connection the caller has already opened, and leaves it open.
    ''' </summary>
    Private Function getRefenceFromServerWithConnection(id As Integer, mConn As SqlConnection) As String
        Dim mRefNumber As String = ""
        Try
            Dim command As New SqlCommand("REFERENCE_SELECT", mConn)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.AddWithValue("@ID", id)
            mRefNumber = command.ExecuteScalar()
        Catch ex As Exception
            Throw ex
        End Try
        Return mRefNumber
    End Function

End Module
