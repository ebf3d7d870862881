' Edits one report record and its parameter list. loadUpdate sets reportId, then loadHead fills
' the header fields and loadParameters binds the parameter grid. The save button checks the header
' fields and validateDataGrid checks the grid, then runSave calls either save (reportId 0, which
' inserts and takes the new id) or update1, and each of those ends in saveItem to rewrite the
' parameters. Every query reuses the shared conn and SQLCommand (plus DS, DA or DR), so each
' method opens conn through OpenConn and closes it in its Finally block.
Imports System.Data.SqlClient
Imports System.Data.Sql

Public Class frmReportItem

    ''' <summary>
    ''' Zero means a new report. The value comes from setReportId, from loadUpdate, or from the id
    ''' that REPORTS_SAVE returns, and it decides between save and update1 in runSave.
    ''' </summary>
    Private reportId As Integer
    ''' <summary>
    ''' Holds the grid's parameter rows, filled by loadParameters. validateDataGrid, haveDuplicate
    ''' and saveItem all walk its rows in grid order.
    ''' </summary>
    Private itemTable As DataTable

    Public Sub setReportId(ByVal id As Integer)
        reportId = id
    End Sub

    Private Sub frmReportItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Opens the form as a child window inside frmMain.
        Me.MdiParent = frmMain
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Marks every row Unchanged. saveItem deletes and reinserts each named row whatever its
        ' RowState, so this does not narrow what gets saved.
        itemTable.AcceptChanges()
        If String.IsNullOrEmpty(txtLabel.Text.ToString.Trim) Then
            MsgBox("Name is required", vbExclamation)
        ElseIf String.IsNullOrEmpty(txtFileName.Text.ToString.Trim) Then
            MsgBox("Label is required", vbExclamation)
        Else
            ' The grid is checked only after both header fields pass, and validateDataGrid shows
            ' its own message on failure.
            Dim validate As Boolean = validateDataGrid()
            If validate = False Then
                Exit Sub
            End If
            runSave()
        End If
    End Sub

    Private Sub loadParameters()
        Try
            OpenConn()
            SQLCommand = New SqlClient.SqlCommand("GET_REPORT_PARAMETERS", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@REPORT_ID", reportId)
            DS = New DataSet
            DA = New SqlClient.SqlDataAdapter
            DA.SelectCommand = SQLCommand
            ' The procedure's result set lands in DS as table "reportItems", and that table
            ' becomes itemTable.
            DA.Fill(DS, "reportItems")
            itemTable = DS.Tables("reportItems")
            ' Parameters are typed into blank rows (Mono's grid loses its new row after a user adds
            ' one); blank rows are not checked or saved.
            For i As Integer = 1 To 10
                itemTable.Rows.Add(itemTable.NewRow())
            Next
            Data.DataSource = itemTable
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try

        ' The grid builds its columns from the bound table, including report-level and id fields,
        ' so those are hidden after binding.
        Data.Columns("ID").Visible = False
        Data.Columns("REPORT_LABEL").Visible = False
        Data.Columns("REPORT_FILE_NAME").Visible = False
        Data.Columns("PARAMETER_TYPE_ID").Visible = False
    End Sub

    Private Sub populateParameterType()

        Dim count As Integer = 0
        For Each row As DataRow In DS.Tables("item").Rows

            Dim cell = DirectCast(Data.Rows(count).Cells(7), DataGridViewComboBoxCell)
            Dim combo = DirectCast(Data.Columns(7), DataGridViewComboBoxColumn)

            cell.Value = combo.Items(1).ToString
            Data.UpdateCellValue(7, count)
            count = count + 1

        Next


    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub runSave()
        ' For a new report the checks run in order: id already in REPORTS, code already in
        ' REPORTS, then code empty. save runs only if none of these hit.
        If reportId = 0 Then
            'CHECK RECORD EXISTS ID, IF EXISTS THEN ADVISED AS EXISTS RECORD ID ELSE CONTINUE
            If recordexist(reportId.ToString, "REPORTS", "ID") Then
                MsgBox("Report Id already used", vbExclamation)
                'CHECK RECORD EXISTS CODE, IF EXISTS THEN ADVISED AS EXISTS RECORD CODE ELSE CONTINUE
            ElseIf recordexist(txtCode.Text.ToString.Trim, "REPORTS", "CODE") Then
                MsgBox("Report Code already used", vbExclamation)
                'CHECK CODE FILLED
            ElseIf String.IsNullOrEmpty(txtCode.Text.ToString.Trim) Then
                MsgBox("Report code is required", vbExclamation)
            Else
                save()
            End If
        Else
            'CHECK RECORD EXISTS IF EXISTS THEN ELSE ADVISED FOR NOT EXISTS RECORD
            If recordexist(reportId.ToString, "REPORTS", "ID") Then
                update1()
            Else
                MsgBox("Record not found for updating", vbExclamation)
            End If

        End If
    End Sub

    Private Sub save()
        Try
            OpenConn()
            SQLCommand = New SqlClient.SqlCommand("REPORTS_SAVE", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@REPORT_LABEL", txtLabel.Text.ToString.Trim)
            SQLCommand.Parameters.AddWithValue("@REPORT_FILE_NAME", txtFileName.Text.ToString.Trim)
            SQLCommand.Parameters.AddWithValue("@CODE", txtCode.Text.ToString.Trim)
            SQLCommand.Parameters.AddWithValue("@DESCRIPTION", txtDescription.Text.ToString.Trim)
            ' The first value that REPORTS_SAVE returns becomes reportId. saveItem then links the
            ' parameters to the new report, and later saves take the update path.
            reportId = SQLCommand.ExecuteScalar()
            saveItem()

            MsgBox("Record save", vbInformation)
            ' Locks the code after the first save, the same way loadHead locks it for a report
            ' that already exists.
            txtCode.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub update1()
        Try
            OpenConn()
            SQLCommand = New SqlClient.SqlCommand("REPORTS_UPDATE", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            ' The code is not sent here, so an existing report keeps its saved code.
            SQLCommand.Parameters.AddWithValue("@ID", reportId)
            SQLCommand.Parameters.AddWithValue("@REPORT_LABEL", txtLabel.Text.ToString.Trim)
            SQLCommand.Parameters.AddWithValue("@REPORT_FILE_NAME", txtFileName.Text.ToString.Trim)
            SQLCommand.Parameters.AddWithValue("@DESCRIPTION", txtDescription.Text.ToString.Trim)
            SQLCommand.ExecuteNonQuery()
            saveItem()
            MsgBox("Record updated", vbInformation)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub

    Private Function validateDataGrid() As Boolean
        ' Starts as True and turns False at the first failing row, which also ends the loop. count
        ' follows the row's position so haveDuplicate can skip the row being checked.
        validateDataGrid = True
        Dim count As Integer = 0
        Dim dv As Boolean = False
        For Each row As DataRow In itemTable.Rows
            ' & binds tighter than =, so the joined name, label and type are compared as one
            ' string. A row skips every check only when all three are blank.
            If row.Item("PARAMETER_NAME").ToString.Trim & row.Item("PARAMETER_LABEL").ToString.Trim & row.Item("PARAMETER_TYPE_ID").ToString.Trim = "" Then
            ElseIf String.IsNullOrEmpty(row.Item("PARAMETER_NAME").ToString.Trim) Then
                validateDataGrid = False
                MsgBox("Parameter name is required", vbExclamation)
                Exit For
            ElseIf String.IsNullOrEmpty(row.Item("PARAMETER_LABEL").ToString.Trim) Then
                validateDataGrid = False
                MsgBox("Parameter label is required", vbExclamation)
                Exit For
            ElseIf String.IsNullOrEmpty(row.Item("PARAMETER_TYPE_ID").ToString.Trim) Then
                validateDataGrid = False
                MsgBox("Parameter type is required", vbExclamation)
                Exit For
            ElseIf haveDuplicate(row.Item("PARAMETER_NAME").ToString.Trim.ToUpper, count) Then
                validateDataGrid = False
                MsgBox("Parameter name must be unique", vbExclamation)
                Exit For
            ElseIf dv = True Then
            ElseIf Not String.IsNullOrEmpty(row.Item("DEFAULT_VALUE").ToString.Trim) Then
                ' A default value on a type other than 1 or 2 only warns and does not fail
                ' validation. For example, name "A", label "a", type 3 and default "x" warns,
                ' returns True, and saveItem sends "" as the default.
                If row.Item("PARAMETER_TYPE_ID").ToString.Trim = "1" Or row.Item("PARAMETER_TYPE_ID").ToString.Trim = "2" Then

                Else
                    MsgBox("Default value will only be saved for parameter type of STRING and NUMBER", vbExclamation)
                    dv = True
                End If

            End If
            count = count + 1
        Next
    End Function

    ''' <summary>
    ''' Compares parameterName, already trimmed and uppercased by the caller, with every other row's
    ''' name. Those other names are uppercased but not trimmed, so "ID " in another row does not
    ''' match "ID".
    ''' </summary>
    Private Function haveDuplicate(ByVal parameterName As String, ByVal index As Integer) As Boolean
        haveDuplicate = False
        Dim i As Integer = 0
        For Each rw As DataRow In itemTable.Rows
            'CHECK IF SELECTED INDEX IS NOT EQUAL CURRENT ROW INDEX THEN CHECK VALUES
            If i = index Then
            ElseIf Not String.IsNullOrEmpty(parameterName) And Not String.IsNullOrEmpty(rw.Item("PARAMETER_NAME").ToString) Then
                'check if equal
                If String.Equals(rw.Item("PARAMETER_NAME").ToString.ToUpper, parameterName) Then

                    haveDuplicate = True
                    Exit For
                End If
            End If
            i = i + 1
        Next
        Return haveDuplicate
    End Function

    ''' <summary>
    ''' Errors roll back the changes and are rethrown, so save and update1 show them instead of
    ''' their success message.
    ''' </summary>
    Private Sub saveItem()
        ' Starts as Nothing so the Catch rolls back only if BeginTransaction succeeded.
        Dim tx As SqlTransaction = Nothing
        Try
            OpenConn()
            tx = conn.BeginTransaction()
            ' Parameters are replaced, not merged. Rows stored under this report id are deleted,
            ' and so are rows stored under the current code when one is set, all inside the
            ' transaction.
            SQLCommand = New SqlClient.SqlCommand("DELETE FROM REPORT_PARAMETER WHERE REPORT_ID = '" & reportId & "'", conn, tx)
            SQLCommand.ExecuteNonQuery()

            'DELETE BY CODE
            If String.IsNullOrEmpty(txtCode.Text.Trim) Then
            Else
                SQLCommand = New SqlClient.SqlCommand("DELETE FROM REPORT_PARAMETER WHERE REPORT_CODE = @REPORT_CODE", conn, tx)
                SQLCommand.Parameters.AddWithValue("@REPORT_CODE", txtCode.Text.Trim)
                SQLCommand.ExecuteNonQuery()
            End If


            For Each rw As DataRow In itemTable.Rows
                ' Skips the blank padding rows and any row with no name.
                If rw.Item("PARAMETER_NAME").ToString.Trim = "" Then Continue For
                SQLCommand = New SqlClient.SqlCommand("REPORT_PARAMETER_SAVE", conn, tx)
                SQLCommand.CommandType = CommandType.StoredProcedure
                SQLCommand.Parameters.AddWithValue("@REPORT_ID", reportId)
                SQLCommand.Parameters.AddWithValue("@PARAMETER_TYPE_ID", rw.Item("PARAMETER_TYPE_ID"))
                SQLCommand.Parameters.AddWithValue("@PARAMETER_NAME", rw.Item("PARAMETER_NAME"))
                SQLCommand.Parameters.AddWithValue("@PARAMETER_LABEL", rw.Item("PARAMETER_LABEL"))


                ' Val turns the type id into a number. Only types 1 and 2 keep their default
                ' value, and all other types store "", which matches the warning in
                ' validateDataGrid.
                If Val(rw.Item("PARAMETER_TYPE_ID")) = 1 Or Val(rw.Item("PARAMETER_TYPE_ID")) = 2 Then
                    SQLCommand.Parameters.AddWithValue("@DEFAULT_VALUE", rw.Item("DEFAULT_VALUE"))
                Else
                    SQLCommand.Parameters.AddWithValue("@DEFAULT_VALUE", "")
                End If

                SQLCommand.Parameters.AddWithValue("@REPORT_CODE", txtCode.Text.Trim)
                SQLCommand.ExecuteNonQuery()
            Next
            ' Commits only after every insert succeeds, so a failure also undoes both deletes.
            tx.Commit()


        Catch ex As Exception
            If tx IsNot Nothing Then tx.Rollback()
            Throw
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the label and file name before loading. txtDescription and checkSystem change
    ''' only when loadHead finds a row.
    ''' </summary>
    Public Sub loadUpdate(ByVal reportId)
        txtLabel.Text = ""
        txtFileName.Text = ""
        Me.reportId = reportId
        loadHead()
        loadParameters()
    End Sub

    Public Sub loadHead()
        Try
            OpenConn()
            SQLCommand = New SqlClient.SqlCommand("GET_REPORT_BY_ID", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@REPORT_ID", reportId)
            DR = SQLCommand.ExecuteReader
            ' Whether a row comes back decides the code field's state: locked for an existing
            ' report, open for a new code.
            If DR.HasRows Then
                Do While DR.Read
                    txtCode.Enabled = False
                    txtLabel.Text = DR.Item("REPORT_LABEL")
                    txtFileName.Text = DR.Item("REPORT_FILE_NAME")
                    If IsDBNull(DR.Item("CODE")) Then
                        txtCode.Text = ""
                    Else
                        txtCode.Text = DR.Item("CODE")
                    End If

                    If IsDBNull(DR.Item("DESCRIPTION")) Then
                        txtDescription.Text = ""
                    Else
                        txtDescription.Text = DR.Item("DESCRIPTION")
                    End If


                    ' A null flag reads as unchecked. A checked box stops Button2 from deleting
                    ' the report.
                    If IsDBNull(DR.Item("SYSTEM_REQUIRED")) Then
                        checkSystem.Checked = False
                    Else
                        checkSystem.Checked = DR.Item("SYSTEM_REQUIRED")
                    End If

                Loop
            Else
                txtCode.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns every PARAMETER_TYPE row as ID and TYPE pairs in ID order. If an error occurs it
    ''' shows the message and returns the items read so far.
    ''' </summary>
    Public Function getAllParameterType() As List(Of ParameterType)
        Dim lt As New List(Of ParameterType)
        Try
            OpenConn()
            SQLCommand = New SqlClient.SqlCommand("SELECT * FROM PARAMETER_TYPE ORDER BY ID", conn)
            DR = SQLCommand.ExecuteReader
            If DR.HasRows Then
                Do While DR.Read()
                    lt.Add(New ParameterType(DR.Item("ID"), DR.Item("TYPE")))
                Loop
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
        Return lt
    End Function

    Private Sub Data_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles Data.EditingControlShowing
        Dim tb As Windows.Forms.Control = DirectCast(e.Control, Windows.Forms.Control)
        ' The grid reuses its editing controls, so the handler is removed before it is added.
        ' Without this, each edit would attach one more copy.
        RemoveHandler tb.KeyPress, AddressOf DataGrid_Handle_KeyPress
        AddHandler tb.KeyPress, AddressOf DataGrid_Handle_KeyPress
    End Sub

    Private Sub Data_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Data.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Then


            ' F1, Enter or Tab in the TYPE column opens frmParameterTypeList as a modal dialog.
            If Data.CurrentCell.ColumnIndex = Data.Columns("TYPE").Index Then
                With frmParameterTypeList
                    .ShowDialog()
                End With
            End If


        End If

    End Sub

    Private Sub Data_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Data.KeyPress

        Dim col = Data.CurrentCell.ColumnIndex

        ' Keys that reach the grid itself in the TYPE column are allowed through only if they are
        ' digits.
        If col = Data.Columns("TYPE").Index Then
            If Not Char.IsNumber(e.KeyChar) Then
                e.Handled = True
            End If
        End If

    End Sub

    Protected Sub DataGrid_Handle_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        Dim col = Data.CurrentCell.ColumnIndex
        ' Once a TYPE cell's editor is open, every typed character is blocked.
        If col = Data.Columns("TYPE").Index Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Deletes the report row first and then its parameters, as two separate commands with no
    ''' transaction. Any error is shown and not rethrown.
    ''' </summary>
    Private Sub deleteRecord()

        Try
            OpenConn()
            SQLCommand = New SqlClient.SqlCommand("delete from reports where id = '" & reportId & "'", conn)
            SQLCommand.ExecuteNonQuery()
            SQLCommand = New SqlClient.SqlCommand("delete from report_parameter where report_id = '" & reportId & "'", conn)
            SQLCommand.ExecuteNonQuery()
            MsgBox("Record deleted", vbOKOnly)

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If checkSystem.Checked Then
            MsgBox("Can not delete system required reports", vbExclamation)
            Exit Sub
        End If

        ' Only after confirmation: delete, close this form, then reload frmReportList.
        If MsgBox("Are you sure to delete this record?", vbOKCancel) = vbOK Then
            deleteRecord()
            Me.Close()
            frmReportList.LoadList()
        End If

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Shows the report list and brings it to the front, leaving this form open.
        With frmReportList
            .Visible = True
            .BringToFront()
        End With

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Resets the form for a new report. reportId becomes 0, which routes the next save through
        ' the insert path, and the code box is cleared for input.
        loadUpdate(0)
        txtCode.Text = ""
        txtCode.Focus()
    End Sub
End Class
