''' <summary>
''' The viewer of the coded reports (REPORTS.CODE): setCode looks the report up, draws one input per
''' REPORT_PARAMETER row the way ReportParameter does, and Generate shows the report in CR.
''' </summary>
Public Class frmReportViewer
    Dim rptUtil As New ReportUtil
    Dim reportFileName As String = ""
    Dim inputs As New Dictionary(Of String, Control)

    Private Sub frmReportViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
    End Sub

    ''' <summary>
    ''' Retargets the window to the report of the code: the inputs are drawn again and the report
    ''' of the previous code is cleared. An unknown code leaves no inputs and Generate disabled.
    ''' </summary>
    Public Sub setCode(ByVal code As String)
        Dim dao As New ReportDao
        rptUtil = New ReportUtil
        CR.ReportSource = Nothing
        CR.ParameterFieldInfo = Nothing
        reportFileName = ""
        inputs.Clear()
        For Each old As Control In panel.Controls.Cast(Of Control).ToList()
            old.Dispose()
        Next
        Me.Text = "Report"

        Dim reportId As Integer = dao.getReportId(code)
        If reportId = 0 Then
            MsgBox("No report is defined for code " & code, MsgBoxStyle.Exclamation)
        Else
            Dim y As Integer = 8
            For Each row As DataRow In dao.getReportParameters(reportId).Rows
                Me.Text = row("REPORT_LABEL").ToString
                reportFileName = row("REPORT_FILE_NAME").ToString.Trim
                panel.Controls.Add(New Label With {.Text = row("PARAMETER_LABEL").ToString, .Location = New Point(8, y + 3), .Size = New Size(150, 20)})
                Dim input As Control = Nothing
                Select Case row("TYPE").ToString.ToUpper
                    Case "TYPE_STRING", "TYPE_NUMBER"
                        input = New TextBox With {.Text = row("DEFAULT_VALUE").ToString}
                    Case "TYPE_DATE"
                        input = New DateTimePicker With {.Format = DateTimePickerFormat.Short}
                    Case "TYPE_SPCODE"
                        input = listInput("select spcode, spname from supplier order by spcode", "Supplier")
                    Case "TYPE_PCODE"
                        input = listInput("select pcode, pname from product order by pcode", "Product")
                    Case "TYPE_AGENT"
                        input = listInput("select smcode, smname from agent order by smcode", "Agent")
                End Select
                If input IsNot Nothing Then
                    input.Location = New Point(160, y)
                    input.Width = 250
                    panel.Controls.Add(input)
                    inputs.Add(row("PARAMETER_NAME").ToString.Trim, input)
                End If
                y += 28
            Next
            panel.Height = y + 4
        End If
        Button2.Enabled = reportFileName <> ""
        btnPrint.Enabled = reportFileName <> ""
    End Sub

    ''' <summary>
    ''' A list of code - name entries whose value is the code; the first entry ("Select X") passes
    ''' the word X, as in ReportParameter.
    ''' </summary>
    Private Function listInput(ByVal sql As String, ByVal placeholder As String) As ComboBox
        Dim combo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .DisplayMember = "Key", .ValueMember = "Value"}
        combo.Items.Add(New DictionaryEntry("Select " & placeholder, placeholder))
        Try
            For Each row As DataRow In New BaseDao().queryRawSql(sql).Rows
                combo.Items.Add(New DictionaryEntry(row(0).ToString.Trim & " - " & row(1).ToString.Trim, row(0).ToString.Trim))
            Next
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
        combo.SelectedIndex = 0
        Return combo
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim params As New Dictionary(Of String, Object)
        For Each item As KeyValuePair(Of String, Control) In inputs
            If TypeOf item.Value Is DateTimePicker Then
                params.Add(item.Key, DirectCast(item.Value, DateTimePicker).Value.Date)
            ElseIf TypeOf item.Value Is ComboBox Then
                params.Add(item.Key, DirectCast(DirectCast(item.Value, ComboBox).SelectedItem, DictionaryEntry).Value)
            Else
                params.Add(item.Key, item.Value.Text.Trim)
            End If
        Next
        rptUtil.Generate(reportFileName, params, CR)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        rptUtil.printToPrinter()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
