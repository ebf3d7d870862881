Imports System.Data.SqlClient
Public Class frmAreaCode

    ''' <summary>
    ''' True while a stored area code is shown: Save then updates it and Delete removes it. False for a
    ''' new entry, which Save inserts.
    ''' </summary>
    Dim updateMode As Boolean

    Private Sub frmAreaCode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        LoadList()
    End Sub

    Sub LoadList()
        Try
            ' The query runs on the shared connection, which Finally closes even when filling
            ' fails. On an error the grid keeps its previous data.
            OpenConn()
            Dim table As New DataTable
            ' Ordered by code, so the grid lists area codes in code order.
            Dim adapter As New SqlDataAdapter(New SqlCommand("select AREACODE, CITY, PROVINCE, ZIPCODE from AREACODE order by AREACODE", conn))
            adapter.Fill(table)
            Data.DataSource = table
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A click on a row of the list shows that area code for a change or a delete.
    ''' </summary>
    Private Sub Data_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellClick
        If e.RowIndex < 0 Then Exit Sub
        ' The grid's column names match the four selected columns: area code, city, province and
        ' zip code.
        txtCode.Text = Data("areacode", e.RowIndex).Value.ToString
        txtCity.Text = Data("city", e.RowIndex).Value.ToString
        txtProvince.Text = Data("province", e.RowIndex).Value.ToString
        txtZipCode.Text = Data("zipcode", e.RowIndex).Value.ToString
        updateMode = True
        ' The code is locked while a stored record is shown; New unlocks it.
        txtCode.Enabled = False
    End Sub

    ''' <summary>
    ''' All four parameters are bound from the text boxes, trimmed and uppercased, on every call,
    ''' and each statement uses only those it names. The shared connection is closed even when the
    ''' command fails. The error then reaches the caller's Catch.
    ''' </summary>
    Sub execute(ByVal sql As String)
        Try
            OpenConn()
            Dim command As New SqlCommand(sql, conn)
            command.Parameters.AddWithValue("@CODE", txtCode.Text.Trim.ToUpper)
            command.Parameters.AddWithValue("@CITY", txtCity.Text.Trim.ToUpper)
            command.Parameters.AddWithValue("@PROVINCE", txtProvince.Text.Trim.ToUpper)
            command.Parameters.AddWithValue("@ZIPCODE", txtZipCode.Text.Trim.ToUpper)
            command.ExecuteNonQuery()
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If txtCode.Text.Trim = "" Then
            MsgBox("Code is required", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        ElseIf txtCity.Text.Trim = "" Then
            MsgBox("City is required", MsgBoxStyle.Exclamation)
            txtCity.Focus()
        ElseIf Not updateMode AndAlso recordexist(txtCode.Text.Trim.ToUpper, "AREACODE", "AREACODE") Then
            MsgBox("Area code already is used", MsgBoxStyle.Exclamation)
            txtCode.Focus()
        Else
            Try
                If updateMode Then
                    execute("update AREACODE set CITY = @CITY, PROVINCE = @PROVINCE, ZIPCODE = @ZIPCODE where AREACODE = @CODE")
                    MsgBox("Area code updated", MsgBoxStyle.Information)
                Else
                    execute("insert into AREACODE (AREACODE, CITY, PROVINCE, ZIPCODE) values (@CODE, @CITY, @PROVINCE, @ZIPCODE)")
                    MsgBox("Area code saved", MsgBoxStyle.Information)
                    ' After an insert the form moves to update mode and locks the code, so saving
                    ' again updates this area code instead of failing as a duplicate.
                    updateMode = True
                    txtCode.Enabled = False
                End If
                LoadList()
            Catch ex As Exception
                MsgBox("Error saving area code. " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Without a stored area code shown there is nothing to delete, so the click is ignored.
        If Not updateMode Then Return
        If MsgBox("Sure to delete?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                execute("delete from AREACODE where AREACODE = @CODE")
                MsgBox("Area code deleted.", MsgBoxStyle.Information)
                ' Clearing before the reload leaves the form ready for a new entry, not pointing
                ' at the deleted code.
                blank()
                LoadList()
            Catch ex As Exception
                MsgBox("Error deleting area code. " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        blank()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub blank()
        ' Leaves update mode and unlocks the code, so the next Save inserts whatever code is
        ' typed.
        updateMode = False
        txtCode.Enabled = True
        txtCode.Text = ""
        txtCity.Text = ""
        txtProvince.Text = ""
        txtZipCode.Text = ""
        txtCode.Focus()
    End Sub

End Class
