' Exports database data to files in a folder the user picks. Sales rows for a date range come from
' the exportselect stored procedure and go into an XML file that carries its own schema, and the
' whole Customer table goes into a tab-delimited text file. The methods share the connection conn
' and the SQLCommand and DR objects; each opens the connection with OpenConn and closes it when
' done. The two date pickers set the range for the sales export and for a count of posted
' invoices, which runs again on load and whenever either date changes.
Imports System.ComponentModel
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.Xml
Public Class frmExportData
    Dim BCode As String
    Dim Bname As String
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim file As String = ""
        ' An empty path stops here, and a non-empty one must also name an existing folder before
        ' the export runs, so a mistyped path never reaches WriteXml.
        If txtPath.Text = "" Then
            MsgBox("Please input destination folder", vbExclamation)
            Exit Sub
        End If
        If Not Directory.Exists(txtPath.Text) Then
            MsgBox("Invalid destination folder", vbExclamation)
        Else
            ExportData(txtPath.Text.ToString.Trim())
        End If
    End Sub
    Private Sub ExportData(ByVal pathname As String)
        ' The name joins the folder, SALES, both dates as MMddyy with a space between them, and
        ' .xml; for C:\out with 5 March 2024 to 9 March 2024 it gives C:\out\SALES030524
        ' 030924.xml.
        Dim FileName As String = pathname + "\SALES" + Format(Date1.Value, "MMddyy") + " " + Format(Date2.Value, "MMddyy") + ".xml"
        Dim Dt As New DataTable
        Dim dataAdapter As SqlDataAdapter = New SqlDataAdapter
        Dim cmdSql As SqlCommand
        Try
            OpenConn()
            cmdSql = New SqlCommand("exportselect", conn)
            cmdSql.CommandType = CommandType.StoredProcedure
            ' The dates go as date values without the time part, so the client's culture does not
            ' affect how the procedure reads them.
            cmdSql.Parameters.AddWithValue("@date1", Date1.Value.Date)
            cmdSql.Parameters.AddWithValue("@date2", Date2.Value.Date)
            dataAdapter.SelectCommand = cmdSql
            dataAdapter.Fill(Dt)
            ' WriteXml needs a table name to serialize the table, and this name also becomes the
            ' element name of each exported row.
            Dt.TableName = "sales"
            If Dt.Rows.Count <= 0 Then
                MsgBox("No record found for the given parameters", vbExclamation)
            Else
                ' WriteSchema puts the column definitions ahead of the rows, so a reader can
                ' rebuild the table with its column types.
                Dt.WriteXml(FileName, XmlWriteMode.WriteSchema)
                MsgBox("Export complete. File created at " + FileName, vbInformation)
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' The connection is closed here even when the query fails. GetBranch closes it only
            ' on the success path.
            conn.Close()
        End Try
    End Sub
    Private Sub frmExportData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = frmMain
        txtPath.Text = "c:\"
        ' Runs the count for the default dates as soon as the form opens.
        CountRow()
    End Sub
    Private Sub CountRow()
        Dim Rows As Long = 0
        Try
            OpenConn()
            ' Counts only invoices flagged posted = '1' whose invdate falls between the two dates,
            ' with both ends included.
            SQLCommand = New SqlClient.SqlCommand("select count(invoice) from salesinvoice_flat where invdate between @date1 and @date2 and posted = '1'", conn)
            SQLCommand.Parameters.AddWithValue("@date1", Date1.Value.Date)
            SQLCommand.Parameters.AddWithValue("@date2", Date2.Value.Date)
            Rows = CLng(SQLCommand.ExecuteScalar())
            conn.Close()
        Catch ex As Exception
            MsgBox(ex.Message.ToString.ToUpper.Trim)
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub Date1_ValueChanged(sender As Object, e As EventArgs) Handles Date1.ValueChanged
        CountRow()
    End Sub

    Private Sub Date2_ValueChanged(sender As Object, e As EventArgs) Handles Date2.ValueChanged
        CountRow()
    End Sub

    Private Sub GetBranch()
        BCode = ""
        Try

            OpenConn()
            SQLCommand = New SqlClient.SqlCommand("select * from branch", conn)
            DR = SQLCommand.ExecuteReader
            If DR.HasRows = True Then
                ' Each row overwrites the values from the one before, so with several branches the
                ' last row read is kept.
                While DR.Read
                    BCode = DR.Item("branchcode").ToString.ToUpper.Trim
                    Bname = DR.Item("brancname").ToString.ToUpper.Trim
                End While
            Else
                MsgBox("Branch code not found", MsgBoxStyle.Exclamation)
            End If
            DR.Close()
            conn.Close()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim file As String = ""
        If txtPath.Text = "" Then
            MsgBox("Please browse from the file location", vbExclamation)
            Exit Sub
        End If
        ' The folder is not checked for existence here, so a missing folder makes the StreamWriter
        ' throw, and the catch block shows the error in upper case.
        ExportCustomer(txtPath.Text.ToString.Trim())
    End Sub
    Private Sub ExportCustomer(ByVal pathname As String)
        ' Adds the separator only when it is missing: c:\ stays as it is, while C:\out becomes
        ' C:\out\.
        If Not pathname.EndsWith("\") Then pathname &= "\"
        Dim FileName As String = pathname + "Customer.txt"
        Try
            OpenConn()
            SQLCommand = New SqlClient.SqlCommand("select * from Customer", conn)
            DR = SQLCommand.ExecuteReader
            ' The writer opens before the row check, so Customer.txt is created or emptied even
            ' when the table has no rows.
            Using writer As StreamWriter = New StreamWriter(FileName)
                If DR.HasRows = True Then
                    Do While DR.Read = True
                        ' Index 0 is the tab, so the 15 columns come out as one line with 14 tabs.
                        ' Text columns are trimmed and all but custcode are uppercased, while the
                        ' discount, ps and creditline values are written as their default text.
                        writer.WriteLine(String.Format("{1}{0}{2}{0}{3}{0}{4}{0}{5}{0}{6}{0}{7}{0}{8}{0}{9}{0}{10}{0}{11}{0}{12}{0}{13}{0}{14}{0}{15}", vbTab, DR.Item("custcode").ToString.Trim, DR.Item("custname").ToString.ToUpper.Trim, DR.Item("accountcode").ToString.ToUpper.Trim, DR.Item("address1").ToString.ToUpper.Trim, DR.Item("address2").ToString.ToUpper.Trim, DR.Item("contact").ToString.ToUpper.Trim, DR.Item("areacode").ToString.ToUpper.Trim, DR.Item("chncode").ToString.ToUpper.Trim, DR.Item("smcode").ToString.ToUpper.Trim, DR.Item("terms").ToString.ToUpper.Trim, DR.Item("disc1"), DR.Item("disc2"), DR.Item("disc3"), DR.Item("ps"), DR.Item("creditline")))
                    Loop
                    MsgBox("Text file Created")
                Else
                    MsgBox("No record found for the given parameters", MsgBoxStyle.Exclamation)
                End If
            End Using
            DR.Close()
            conn.Close()
        Catch ex As Exception
            MsgBox(ex.Message.ToString.ToUpper.Trim)
        Finally
            ' Closes the reader only if it exists and is still open, which covers a failure
            ' between ExecuteReader and the normal close.
            If DR IsNot Nothing AndAlso Not DR.IsClosed Then DR.Close()
            conn.Close()
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim FileBrowser = New FolderBrowserDialog
        Dim Result As DialogResult
        With FileBrowser
            .Description = "Select folder"
            ' Without the new-folder button, the user can only pick a folder that already exists.
            .ShowNewFolderButton = False
        End With
        Result = FileBrowser.ShowDialog()
        If Result = DialogResult.OK Then
            txtPath.Text = FileBrowser.SelectedPath
        End If
    End Sub
End Class
