Imports System.Data.SqlClient
''' <summary>
''' The entry-form logic shared by the generic screens: CrudData names the table, its fields and the
''' control of each column, and this class clears, loads, checks, saves and deletes the record with
''' parameterized SQL on crudTableName. The audit columns (DATE_CREATED, CREATED_BY, DATE_MODIFIED,
''' MODIFIED_BY) are written only when the form maps them. A table with a DELETED column, on a form
''' with an archived label, is archived first; deleting an archived record removes it.
''' </summary>
Public Class AbstractCrud
    Public Property CrudData As ICrudData

    Private initialized As Boolean = False
    Private isNew As Boolean = True

    Private Function keyField() As CrudField
        For Each f As CrudField In CrudData.crudFields()
            If f.IsKey Then Return f
        Next
        Return Nothing
    End Function

    Private Function title() As String
        Return CType(CrudData, Control).Text
    End Function

    ''' <summary>
    ''' Fills each REFERENCE field's ComboBox from its reference table and starts a new entry. The
    ''' forms call it on every Load and before a delete from the list; only the first call does the work.
    ''' </summary>
    Public Sub initComponents()
        If initialized Then Return
        Dim map As Dictionary(Of String, Control) = CrudData.crudUIMap()
        Try
            For Each f As CrudField In CrudData.crudFields()
                If f.FieldType = CrudField.CrudFieldType.REFERENCE Then
                    Dim combo As ComboBox = map(f.Name)
                    combo.DataSource = query("SELECT " & f.ReferenceColumn & ", " & f.ReferenceDisplayColumn & " FROM " & f.ReferenceTable & " ORDER BY " & f.ReferenceDisplayColumn, Nothing)
                    combo.ValueMember = f.ReferenceColumn
                    combo.DisplayMember = f.ReferenceDisplayColumn
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
        initialized = True
        newEntry()
    End Sub

    Public Sub newEntry()
        For Each ctl As Control In CrudData.crudUIMap().Values
            setValue(ctl, DBNull.Value)
        Next
        isNew = True
        If CrudData.crudArchivedLabel() IsNot Nothing Then CrudData.crudArchivedLabel().Visible = False
        Dim keyCtl As Control = CrudData.crudUIMap()(keyField().Name)
        keyCtl.Enabled = True
        keyCtl.Select()
    End Sub

    Public Sub loadDataModel(ByVal keyValue As Object)
        Try
            Dim row As DataRow = findRow(keyValue)
            If row Is Nothing Then
                MsgBox("Unable to find record for " & title() & " " & keyValue.ToString, MsgBoxStyle.Exclamation)
                newEntry()
                Return
            End If
            For Each entry As KeyValuePair(Of String, Control) In CrudData.crudUIMap()
                If row.Table.Columns.Contains(entry.Key) Then setValue(entry.Value, row(entry.Key))
            Next
            isNew = False
            CrudData.crudUIMap()(keyField().Name).Enabled = False
            If CrudData.crudArchivedLabel() IsNot Nothing Then
                CrudData.crudArchivedLabel().Visible = isArchived(row)
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the fields (required, numeric, unique, then crudExtendedValidation), inserts a new
    ''' record or updates the loaded one, and reloads it so the audit boxes show.
    ''' </summary>
    Public Sub save()
        Dim map As Dictionary(Of String, Control) = CrudData.crudUIMap()
        Dim key As CrudField = keyField()
        Dim values As New Dictionary(Of String, Object)
        For Each f As CrudField In CrudData.crudFields()
            Dim v As Object = getValue(f, map(f.Name))
            If f.Required AndAlso (IsDBNull(v) OrElse v.ToString = "") Then
                MsgBox(f.Label & " is required", MsgBoxStyle.Exclamation)
                map(f.Name).Focus()
                Return
            End If
            If f.FieldType = CrudField.CrudFieldType.NUM_DOUBLE AndAlso Not IsDBNull(v) AndAlso Not IsNumeric(v) Then
                MsgBox(f.Label & " must be a number", MsgBoxStyle.Exclamation)
                map(f.Name).Focus()
                Return
            End If
            values.Add(f.Name, v)
        Next
        Dim keyValue As String = values(key.Name).ToString
        For Each f As CrudField In CrudData.crudFields()
            If f.Unique AndAlso f.FieldType <> CrudField.CrudFieldType.BOOL AndAlso Not IsDBNull(values(f.Name)) Then
                Dim used As Boolean
                If isNew Then
                    used = recordexist(values(f.Name).ToString, CrudData.crudTableName(), f.Name)
                Else
                    used = recordInUsed(values(f.Name).ToString, CrudData.crudTableName(), f.Name, keyValue, key.Name)
                End If
                If used Then
                    MsgBox(f.Label & " " & values(f.Name).ToString & " already exists", MsgBoxStyle.Exclamation)
                    map(f.Name).Focus()
                    Return
                End If
            End If
        Next
        If Not CrudData.crudExtendedValidation() Then Return

        Dim sql As String
        Dim p As New Dictionary(Of String, Object)
        Dim i As Integer = 0
        Dim names As New List(Of String)
        For Each entry As KeyValuePair(Of String, Object) In values
            p.Add("@p" & i, entry.Value)
            names.Add(entry.Key)
            i += 1
        Next
        p.Add("@USER", UserId)
        If isNew Then
            Dim cols As String = String.Join(", ", names)
            Dim params As String = String.Join(", ", names.Select(Function(n, j) "@p" & j))
            If map.ContainsKey("CREATED_BY") Then
                cols &= ", CREATED_BY, DATE_CREATED"
                params &= ", @USER, GETDATE()"
            End If
            sql = "INSERT INTO " & CrudData.crudTableName() & " (" & cols & ") VALUES (" & params & ")"
        Else
            Dim sets As String = String.Join(", ", names.Select(Function(n, j) n & " = @p" & j))
            If map.ContainsKey("MODIFIED_BY") Then sets &= ", MODIFIED_BY = @USER, DATE_MODIFIED = GETDATE()"
            sql = "UPDATE " & CrudData.crudTableName() & " SET " & sets & " WHERE " & key.Name & " = @KEY"
            p.Add("@KEY", keyValue)
        End If
        Try
            execute(sql, p)
        Catch ex As Exception
            MsgBox("Problem saving " & title() & ": " & ex.Message, MsgBoxStyle.Exclamation)
            Return
        End Try
        MsgBox(title() & " " & keyValue & " saved.", MsgBoxStyle.Information)
        loadDataModel(keyValue)
    End Sub

    ''' <summary>
    ''' The Archive/Delete button: the key comes from the key field's control.
    ''' </summary>
    Public Sub delete()
        delete(CrudData.crudUIMap()(keyField().Name).Text.Trim)
    End Sub

    ''' <summary>
    ''' Works on a hidden form too, from the key it is given. A live record of a table with a DELETED
    ''' column is archived (DELETED set); otherwise, and for an archived record, the row is deleted.
    ''' The form is refreshed when it shows that record.
    ''' </summary>
    Public Sub delete(ByVal keyValue As Object)
        Dim key As CrudField = keyField()
        Try
            Dim row As DataRow = findRow(keyValue)
            If row Is Nothing Then
                MsgBox("Unable to find record for " & title() & " " & keyValue.ToString, MsgBoxStyle.Exclamation)
                Return
            End If
            Dim p As New Dictionary(Of String, Object)
            p.Add("@KEY", keyValue)
            p.Add("@USER", UserId)
            Dim archive As Boolean = CrudData.crudArchivedLabel() IsNot Nothing AndAlso row.Table.Columns.Contains("DELETED") AndAlso Not isArchived(row)
            If archive Then
                If MsgBox("Are you sure to archive " & title() & " # : " & keyValue.ToString & "?", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Return
                Dim sets As String = "DELETED = GETDATE()"
                If row.Table.Columns.Contains("MODIFIED_BY") Then sets &= ", MODIFIED_BY = @USER, DATE_MODIFIED = GETDATE()"
                execute("UPDATE " & CrudData.crudTableName() & " SET " & sets & " WHERE " & key.Name & " = @KEY", p)
                MsgBox(title() & " " & keyValue.ToString & " archived.", MsgBoxStyle.Information)
            Else
                If MsgBox("Are you sure to delete " & title() & " # : " & keyValue.ToString & "?", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Return
                execute("DELETE FROM " & CrudData.crudTableName() & " WHERE " & key.Name & " = @KEY", p)
                MsgBox(title() & " entry deleted.", MsgBoxStyle.Information)
            End If
            Dim keyCtl As Control = CrudData.crudUIMap()(key.Name)
            If Not isNew AndAlso keyCtl.Text.Trim = keyValue.ToString Then
                If archive Then loadDataModel(keyValue) Else newEntry()
            End If
        Catch ex As Exception
            MsgBox("Problem deleting " & title() & " entry: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Function isArchived(ByVal row As DataRow) As Boolean
        Return row.Table.Columns.Contains("DELETED") AndAlso Not IsDBNull(row("DELETED"))
    End Function

    Private Function findRow(ByVal keyValue As Object) As DataRow
        Dim p As New Dictionary(Of String, Object)
        p.Add("@KEY", keyValue)
        Dim dt As DataTable = query("SELECT * FROM " & CrudData.crudTableName() & " WHERE " & keyField().Name & " = @KEY", p)
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    Private Sub setValue(ByVal ctl As Control, ByVal value As Object)
        If TypeOf ctl Is CheckBox Then
            CType(ctl, CheckBox).Checked = Not IsDBNull(value) AndAlso CBool(value)
        ElseIf TypeOf ctl Is ComboBox Then
            Dim combo As ComboBox = ctl
            If IsDBNull(value) OrElse combo.DataSource Is Nothing Then
                ' A bound list keeps a chosen item on the first reset; the second one clears it.
                combo.SelectedIndex = -1
                combo.SelectedIndex = -1
            Else
                combo.SelectedValue = value
            End If
        Else
            ctl.Text = If(IsDBNull(value), "", value.ToString)
        End If
    End Sub

    ''' <summary>
    ''' The value to store: DBNull for a blank box or no selection, a Boolean for BOOL.
    ''' </summary>
    Private Function getValue(ByVal f As CrudField, ByVal ctl As Control) As Object
        If TypeOf ctl Is CheckBox Then Return CType(ctl, CheckBox).Checked
        If TypeOf ctl Is ComboBox AndAlso f.FieldType = CrudField.CrudFieldType.REFERENCE Then
            Dim v As Object = CType(ctl, ComboBox).SelectedValue
            Return If(v Is Nothing, DBNull.Value, v)
        End If
        Dim s As String = ctl.Text.Trim
        If s = "" Then Return DBNull.Value
        If f.FieldType = CrudField.CrudFieldType.NUM_DOUBLE AndAlso IsNumeric(s) Then Return CDbl(s)
        Return s
    End Function

    Private Function query(ByVal sql As String, ByVal params As Dictionary(Of String, Object)) As DataTable
        Dim dt As New DataTable
        Try
            OpenConn()
            Dim command As New SqlCommand(sql, conn)
            If params IsNot Nothing Then
                For Each key As String In params.Keys
                    command.Parameters.AddWithValue(key, params(key))
                Next
            End If
            Dim adapter As New SqlDataAdapter(command)
            adapter.Fill(dt)
        Finally
            conn.Close()
        End Try
        Return dt
    End Function

    Private Sub execute(ByVal sql As String, ByVal params As Dictionary(Of String, Object))
        Try
            OpenConn()
            Dim command As New SqlCommand(sql, conn)
            For Each key As String In params.Keys
                command.Parameters.AddWithValue(key, params(key))
            Next
            command.ExecuteNonQuery()
        Finally
            conn.Close()
        End Try
    End Sub
End Class
