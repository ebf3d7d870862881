' Lets the user pick an adjustment number from a grid and send it to the form named by txtmode.
' LoadAdj fills a DataSet once from the ADJSELECTSEARCH stored procedure. filter then rebinds the
' grid to a DataView over that cached table, so typing makes no further database calls. Key
' handlers move focus between search box and grid so a pick needs no mouse.
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.Data.DataSet
Public Class frmAdjSearch
    Dim DA As SqlDataAdapter
    Dim SQLCommand As SqlCommand
    ''' <summary>
    ''' Holds the table LoadAdj fills; filter reads it and needs LoadAdj to have run first.
    ''' </summary>
    Dim DS As DataSet
    Private Sub frmAdjSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadAdj()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Sub LoadAdj()
        Try
            ' The connection is closed in Finally whether the fill succeeds or not; on failure
            ' only the message is shown.
            OpenConn()
            SQLCommand = New SqlCommand("ADJSELECTSEARCH", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            DA = New SqlDataAdapter
            DA.SelectCommand = SQLCommand
            DS = New DataSet
            DA.Fill(DS, "ADJ")
            Data.DataSource = DS.Tables("ADJ")

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            conn.Close()
        End Try

    End Sub

    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown
        ' Enter and Down both hand focus to the grid so the arrow keys carry on into the results.
        If e.KeyCode = Keys.Enter Then
            Data.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.Down Then
            Data.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Sends the current row's ADJNO, uppercased and trimmed. "CS" and "ADJ" write it into the
    ''' target grid's current cell and call that form's reload method, "RR" only fills a text box,
    ''' and any other mode sends nothing but still closes this form.
    ''' </summary>
    Sub LoadADJSEARCH()
        ' With no current cell there is no row to pick, so the form stays open.
        If Data.CurrentCell Is Nothing Then Exit Sub
        Select Case txtmode.Text.ToString
            Case "CS"
                With frmCollection
                    .Visible = True
                    .BringToFront()
                    .dataCS.CurrentCell.Value = Data(Data.Columns("ADJNO").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim()
                    .LoadAdjDescript()
                End With
            Case "ADJ"
                With frmInvAdj
                    .Visible = True
                    .BringToFront()
                    .datainvadj.CurrentCell.Value = Data(Data.Columns("ADJNO").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim()
                    .LoadAdjNO()
                End With
            Case "RR"
                With frmRRAdj
                    .txtAdjno.Text = Data(Data.Columns("ADJNO").Index, Data.CurrentCell.RowIndex).Value.ToString.ToUpper.Trim()
                End With
        End Select
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        LoadADJSEARCH()
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        filter()
    End Sub

    Private Sub txtmode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtmode.KeyDown

    End Sub

    Private Sub Data_KeyDown(sender As Object, e As KeyEventArgs) Handles Data.KeyDown
        If e.KeyCode = Keys.Enter Then
            LoadADJSEARCH()
            Exit Sub
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
        If e.KeyCode = Keys.F1 Then
            txtFind.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.F3 Then
            txtFind.Focus()
            Exit Sub
        End If
    End Sub
    Sub filter()
        Try
            Dim datav As DataView
            datav = New DataView
            datav.Table = DS.Tables("adj")
            ' Single quotes are doubled so the text fits the quoted literal, and the asterisks
            ' make a contains match: typing ab keeps rows whose descript holds ab anywhere.
            datav.RowFilter = "descript like '*" & escapeLike(txtFind.Text.ToString).Replace("'", "''") & "*'"
            Data.DataSource = datav
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Data_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Data.CellContentClick

    End Sub

    Private Sub txtmode_TextChanged(sender As Object, e As EventArgs) Handles txtmode.TextChanged

    End Sub
End Class
