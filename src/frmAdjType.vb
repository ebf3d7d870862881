' Shows the adjustment types returned by the ADJTYPESELECT stored procedure in a grid inside the
' main MDI window. LoadType runs on Load and again on every Activated event, so the grid is
' re-queried each time the form regains focus.
Imports System.Data.SqlClient
Imports System.Data.DataSet
Imports System.Data.DataTable
Public Class frmAdjType
    Dim DA As SqlDataAdapter
    Dim DS As DataSet
    Dim SQLCommand As SqlCommand
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub frmAdjType_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        LoadType()
    End Sub

    Private Sub frmAdjType_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        LoadType()
    End Sub
    Sub LoadType()
        Try
            ' The connection is closed in Finally even when the query fails, and a failure leaves
            ' the grid's earlier data in place.
            OpenConn()
            SQLCommand = New SqlCommand("ADJTYPESELECT", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.ExecuteNonQuery()
            DA = New SqlDataAdapter
            DA.SelectCommand = SQLCommand
            DS = New DataSet
            DA.Fill(DS, "ADJTYPE")
            datatype.DataSource = DS.Tables("ADJTYPE")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub datatype_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles datatype.CellContentClick

    End Sub
End Class
