' Builds a report-parameter entry form at run time from rows returned by the GET_REPORT_PARAMETERS
' stored procedure, then hands the entered values to Reports.generateReport. loadParameters is the
' entry point: it fills a DataTable and passes it to drawParameters, which draws a label and an
' input control for each row and records each input in controlParams under its trimmed parameter
' name. Combo-box parameters are filled from the supplier, product or agent tables through the
' shared conn, which each loader opens and closes itself. Generate_Click reads controlParams back
' into a name-to-value dictionary, passes it on and closes the form.
Imports System.Data.SqlClient

Public Class ReportParameter
    ''' <summary>
    ''' Maps each trimmed PARAMETER_NAME to its input control. It is replaced on every
    ''' drawParameters call and read only by buildParameters.
    ''' </summary>
    Dim controlParams As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Takes the REPORT_FILE_NAME of the last parameter row drawn, and stays "" if no rows were
    ''' ever returned.
    ''' </summary>
    Dim reportFileName As String = ""

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub ReportParameter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Must run before the form is used. Any exception, including one raised inside drawParameters,
    ''' is shown in a message box, and whatever controls were already drawn stay on the panel.
    ''' </summary>
    Sub loadParameters(reportId As Integer)
        Try
            conn.Open()
            SQLCommand = New SqlCommand("GET_REPORT_PARAMETERS", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@REPORT_ID", reportId)

            DA = New SqlDataAdapter
            DA.SelectCommand = SQLCommand
            DS = New DataSet
            DA.Fill(DS, "items")
            Dim dt_items As New DataTable
            dt_items = DS.Tables("items")
            ' Closed before drawParameters because the combo loaders call conn.Open again, and
            ' opening a SqlConnection that is already open throws.
            conn.Close()
            drawParameters(dt_items)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Clears the panel and controlParams, then lays out one row per DataRow: a label in the left
    ''' column and, for known types, an input in the right column.
    ''' </summary>
    Private Sub drawParameters(dt As DataTable)
        controlParams = New Dictionary(Of String, Object)
        Call panel.Controls.Clear()

        ' Despite its name, x carries the vertical position. It is passed into the y parameter of
        ' the draw functions, while 20 and textWidth become the horizontal positions. For example,
        ' the row with index 2 sits at top 20 + 2*50 = 120, with its label at left 20 and its
        ' input at left 180.
        Dim x = 20
        Dim y = 20
        Dim textWidth = 180
        Dim indexIncrem = 50
        Dim index As Integer = 0

        For Each row As DataRow In dt.Rows
            ' The type is upper-cased before matching. A type matching no Case still gets a label,
            ' but it gets no input and no controlParams entry.
            Dim labelName = row("type").ToString.ToUpper
            reportFileName = row("REPORT_FILE_NAME")

            Dim label = drawLabel(index, row("PARAMETER_LABEL"), y, x)
            Call panel.Controls.Add(label)

            Select Case labelName
                Case "TYPE_STRING"
                    Dim textBox = drawTextBox(index, row("PARAMETER_NAME"), textWidth, x)
                    ' Dictionary.Add throws on a repeated PARAMETER_NAME. loadParameters then
                    ' catches it, and the remaining rows are not drawn.
                    Call controlParams.Add(row("PARAMETER_NAME").ToString.Trim, textBox)
                    textBox.Text = row("default_value").ToString
                    Call panel.Controls.Add(textBox)

                Case "TYPE_NUMBER"
                    Dim textBox = drawTextBox(index, row("PARAMETER_NAME"), textWidth, x)
                    Call controlParams.Add(row("PARAMETER_NAME").ToString.Trim, textBox)
                    textBox.Text = row("default_value").ToString
                    Call panel.Controls.Add(textBox)

                ' Date pickers ignore default_value and start at the picker's own default, the
                ' current date.
                Case "TYPE_DATE"
                    Dim dateTimePicker = drawDateTimePicker(index, row("PARAMETER_NAME"), textWidth, x)
                    Call controlParams.Add(row("PARAMETER_NAME").ToString.Trim, dateTimePicker)
                    Call panel.Controls.Add(dateTimePicker)

                Case "TYPE_SPCODE"
                    Dim comboBox = drawComboBox(index, row("PARAMETER_NAME"), textWidth, x)
                    ' The combo is filled before it is added, and its placeholder entry is
                    ' selected.
                    loadSupplier(comboBox)
                    Call controlParams.Add(row("PARAMETER_NAME").ToString.Trim, comboBox)
                    Call panel.Controls.Add(comboBox)

                Case "TYPE_PCODE"
                    Dim comboBox = drawComboBox(index, row("PARAMETER_NAME"), textWidth, x)
                    loadProduct(comboBox)
                    Call controlParams.Add(row("PARAMETER_NAME").ToString.Trim, comboBox)
                    Call panel.Controls.Add(comboBox)

                Case "TYPE_AGENT"
                    Dim comboBox = drawComboBox(index, row("PARAMETER_NAME"), textWidth, x)
                    loadAgent(comboBox)
                    Call controlParams.Add(row("PARAMETER_NAME").ToString.Trim, comboBox)
                    Call panel.Controls.Add(comboBox)
            End Select

            x += indexIncrem
            index += 1
        Next
    End Sub

    Private Function drawLabel(index As Integer, text As String, x As Integer, y As Integer) As Label
        Dim label = New Label
        With label
            ' The integer index is converted implicitly to the label's Name string.
            .Name = index
            .Size = New Size(150, 22)
            .Location = New Point(x, y)
            .Text = text
        End With

        Return label
    End Function

    Private Function drawTextBox(index As Integer, name As String, x As Integer, y As Integer) As TextBox
        Dim textBox = New TextBox
        With textBox
            .Name = name
            .Size = New Size(250, 22)
            .Location = New Point(x, y)
        End With

        Return textBox
    End Function

    Private Function drawDateTimePicker(index As Integer, name As String, x As Integer, y As Integer) As DateTimePicker
        Dim dateTimePicker = New DateTimePicker
        With dateTimePicker
            .Name = name
            .Size = New Size(150, 22)
            .Location = New Point(x, y)
            .Format = DateTimePickerFormat.Short
        End With

        Return dateTimePicker
    End Function

    Private Function drawComboBox(index As Integer, name As String, x As Integer, y As Integer) As ComboBox
        Dim comboBox = New ComboBox
        With comboBox
            .Name = name
            .Size = New Size(250, 22)
            .Location = New Point(x, y)
        End With

        Return comboBox
    End Function

    Private Sub loadSupplier(cmb_sp As ComboBox)
        cmb_sp.DisplayMember = "Key"
        cmb_sp.ValueMember = "Value"
        cmb_sp.Size = New Size(250, 22)
        ' Items are DictionaryEntry pairs: Key is the "code - name" text shown, and Value is the
        ' trimmed code. If the user leaves the first placeholder entry selected, its Value
        ' "Supplier" is what gets passed as the parameter.
        cmb_sp.Items.Add(New DictionaryEntry("Select Supplier", "Supplier"))

        Try
            conn.Open()
            SQLCommand = New SqlCommand("select spcode, spname from supplier order by spcode", conn)
            DR = SQLCommand.ExecuteReader
            If DR.HasRows Then
                Do While DR.Read()
                    cmb_sp.Items.Add(New DictionaryEntry(DR("spcode").ToString.Trim & " - " & DR("spname").ToString.Trim, DR("spcode").ToString.Trim))
                Loop
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' The reader is closed before the connection, so a later loader can open conn again.
            If DR IsNot Nothing Then DR.Close()
            conn.Close()
        End Try

        ' Selects the placeholder. This also runs when the query failed, leaving the placeholder
        ' as the only item.
        cmb_sp.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Follows the same pattern as loadSupplier, using the product table and the placeholder value
    ''' "Product".
    ''' </summary>
    Private Sub loadProduct(cmb_p As ComboBox)
        cmb_p.DisplayMember = "Key"
        cmb_p.ValueMember = "Value"
        cmb_p.Size = New Size(250, 22)

        cmb_p.Items.Add(New DictionaryEntry("Select Product", "Product"))

        Try
            conn.Open()
            SQLCommand = New SqlCommand("select pcode, pname from product order by pcode", conn)
            DR = SQLCommand.ExecuteReader
            If DR.HasRows Then
                Do While DR.Read()
                    cmb_p.Items.Add(New DictionaryEntry(DR("pcode").ToString.Trim & " - " & DR("pname").ToString.Trim, DR("pcode").ToString.Trim))
                Loop
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If DR IsNot Nothing Then DR.Close()
            conn.Close()
        End Try

        cmb_p.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Follows the same pattern as loadSupplier, using the agent table's smcode/smname and the
    ''' placeholder value "Agent".
    ''' </summary>
    Private Sub loadAgent(cmb_ag As ComboBox)
        cmb_ag.DisplayMember = "Key"
        cmb_ag.ValueMember = "Value"
        cmb_ag.Size = New Size(250, 22)
        cmb_ag.Items.Add(New DictionaryEntry("Select Agent", "Agent"))

        Try
            conn.Open()
            SQLCommand = New SqlCommand("select smcode, smname from agent order by smcode", conn)
            DR = SQLCommand.ExecuteReader
            If DR.HasRows Then
                Do While DR.Read()
                    cmb_ag.Items.Add(New DictionaryEntry(DR("smcode").ToString.Trim & " - " & DR("smname").ToString.Trim, DR("smcode").ToString.Trim))
                Loop
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If DR IsNot Nothing Then DR.Close()
            conn.Close()
        End Try

        cmb_ag.SelectedIndex = 0
    End Sub

    Private Sub Generate_Click(sender As Object, e As EventArgs) Handles Generate.Click
        buildParameters()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Converts each control to its value: a TextBox gives its trimmed text, a DateTimePicker gives
    ''' a Date, and a ComboBox gives the code stored in its selected entry.
    ''' </summary>
    Private Sub buildParameters()
        Dim params As New Dictionary(Of String, Object)

        For Each keyValue As KeyValuePair(Of String, Object) In controlParams
            If TypeOf keyValue.Value Is TextBox Then
                params.Add(keyValue.Key, DirectCast(keyValue.Value, TextBox).Text.ToString.Trim)
            ElseIf TypeOf keyValue.Value Is DateTimePicker Then
                params.Add(keyValue.Key, DirectCast(keyValue.Value, DateTimePicker).Value)
            ElseIf TypeOf keyValue.Value Is ComboBox Then
                ' Value is resolved late-bound on the selected DictionaryEntry, which yields its
                ' code or placeholder value.
                params.Add(keyValue.Key, DirectCast(keyValue.Value, ComboBox).SelectedItem.Value)
            End If
        Next

        ' Parameters are keyed by the same trimmed names used in controlParams, together with the
        ' file name from the last parameter row.
        With Reports
            .generateReport(reportFileName, params)
        End With
    End Sub
End Class
