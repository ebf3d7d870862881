''' <summary>
''' Reference No: the server's number series (REFERENCENO: prefix and last number given out) and,
''' beside them, the numbers this computer holds in its local cache (ReferenceUtil).
''' </summary>
Public Class frmSetup
    Private series As DataTable

    Private Sub frmSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        LoadSeries()
    End Sub

    Private Sub LoadSeries()
        Try
            Dim dao As New BaseDao
            series = dao.querySP("REFERENCENO_LIST")
            Data.DataSource = series
            Data.Columns("IDNO").ReadOnly = True
            Dim manager As New SqliteManager()
            Try
                manager.openConnection()
                DataLocal.DataSource = manager.getDataTable("SELECT ID, NAME, REFERENCE FROM REFERENCE ORDER BY ID")
            Finally
                manager.closeConnection()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Data_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles Data.DataError
        MsgBox("Next number needs to be a whole number", MsgBoxStyle.Exclamation)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Data.EndEdit()
        Me.BindingContext(series).EndCurrentEdit()
        Try
            Dim dao As New BaseDao
            For Each row As DataRow In series.Rows
                dao.executeSP("REFERENCENO_UPDATE", New Dictionary(Of String, Object) From {{"@IDNO", row("IDNO")}, {"@NAME", row("NAME").ToString.Trim},
                    {"@PREFIX", row("PREFIX").ToString.Trim}, {"@NEXT_NO", row("NEXT_NO")}})
            Next
            MsgBox("Reference numbers saved", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Problem saving reference numbers. " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        LoadSeries()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
