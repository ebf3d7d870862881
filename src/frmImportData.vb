' Imports data for an MDI child of frmMain from files chosen by the user. Sales rows come from an
' XML file: they are bulk-copied into a staging table and a stored procedure is then run.
' Customers come from a tab-delimited text file, and only codes not already in the customer table
' are added. Sales rows in a chosen date range can be deleted. Every database routine calls
' openconn first, builds its commands on the shared conn and SQLCommand, and closes conn in a
' Finally block. Each import reads its path from a text box, which the matching browse button
' fills.
Imports System
Imports System.IO
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Xml
Public Class frmImportData

    Private Sub ImportData_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Setting the MDI parent on load makes the form open inside the main window rather than as
        ' a free-standing window.
        Me.MdiParent = frmMain

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        BrowseFile()

    End Sub

    ''' <summary>
    ''' Lets the user pick an .xml file and copies the chosen path into txtPath and AccessFile.
    ''' ReadFileWithDatatable later opens whatever txtPath holds, so the user can also type a path
    ''' there directly.
    ''' </summary>
    Private Sub BrowseFile()
        Try

            Dim OFD As New OpenFileDialog
            With OFD

                .InitialDirectory = "c:\"
                .Filter = "xml file (*.xml)| *.xml"
                .FilterIndex = 2

            End With

            ' On Cancel both fields keep their previous values.
            If OFD.ShowDialog = DialogResult.OK Then

                txtPath.Text = OFD.FileName
                AccessFile = txtPath.Text

            End If

        Catch ex As Exception

            MsgBox(ex.Message.ToString)

        End Try

    End Sub
 
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Reads a tab-delimited sales file line by line, with one exportadd call per line. When a
    ''' line's branch code and invoice differ from the previous line's, the existing export_sales
    ''' rows for that invoice are deleted first, so the file's lines replace them. Example: for keys
    ''' (1,A), (1,A), (1,B), A is deleted on the first line only and B on the third. The starting
    ''' values "1"/"1" mean a first line keyed branch 1, invoice 1 triggers no delete.
    ''' </summary>
    Private Sub ReadFile()

        Dim lines As String
        Dim columns() As String
        Dim invoice As String
        Dim branchcode As String
        invoice = "1"
        branchcode = "1"

        Try

            openconn()

            Using objReader As New StreamReader(Me.txtPath.Text)

                ' Peek returns -1 at end of stream, which ends the loop.
                Do While objReader.Peek() >= 0

                    lines = objReader.ReadLine()

                    ' Each line needs at least 17 tab-separated fields. A shorter line throws when
                    ' indexed, and the Catch reports it. Rows already written by earlier lines
                    ' stay in the table, since no transaction is used.
                    columns = lines.Split(vbTab)

                    ' The comparison uses trimmed, upper-cased text on both sides, matching the
                    ' form stored into invoice and branchcode at the end of the loop.
                    If branchcode.ToString.ToUpper.Trim = columns(0).ToString.ToUpper.Trim And invoice.ToString.ToUpper.Trim = columns(1).ToString.ToUpper.Trim Then
                    Else

                        SQLCommand = New SqlCommand("delete from export_sales where invoice = @invoice and branchcode = @branchcode", conn)
                        SQLCommand.Parameters.AddWithValue("@invoice", columns(1).ToString.ToUpper.Trim)
                        SQLCommand.Parameters.AddWithValue("@branchcode", columns(0).ToString.ToUpper.Trim)
                        SQLCommand.ExecuteNonQuery()
                    End If

                    SQLCommand = New SqlCommand("exportadd", conn)
                    SQLCommand.CommandType = CommandType.StoredProcedure

                    SQLCommand.Parameters.AddWithValue("@branchcode", columns(0))
                    SQLCommand.Parameters.AddWithValue("@invoice", columns(1))
                    SQLCommand.Parameters.AddWithValue("@invdate", columns(2))
                    SQLCommand.Parameters.AddWithValue("@smcode", columns(3))
                    SQLCommand.Parameters.AddWithValue("@custcode", columns(4))
                    SQLCommand.Parameters.AddWithValue("@terms", columns(5))
                    SQLCommand.Parameters.AddWithValue("@pcode", columns(6))
                    SQLCommand.Parameters.AddWithValue("@pname", columns(7))
                    SQLCommand.Parameters.AddWithValue("@case", columns(8))
                    SQLCommand.Parameters.AddWithValue("@pcs", columns(9))
                    SQLCommand.Parameters.AddWithValue("@qtyloose", columns(10))
                    SQLCommand.Parameters.AddWithValue("@cost_fl", columns(11))
                    SQLCommand.Parameters.AddWithValue("@cost_ls", columns(12))
                    SQLCommand.Parameters.AddWithValue("@amt_disc", columns(13))
                    SQLCommand.Parameters.AddWithValue("@tot_price", columns(14))

                    'posted here
                    If String.Equals("TRUE", columns(15), StringComparison.InvariantCultureIgnoreCase) Then
                        SQLCommand.Parameters.AddWithValue("@posted", "1")
                    ElseIf String.Equals("FALSE", columns(15), StringComparison.InvariantCultureIgnoreCase) Then
                        SQLCommand.Parameters.AddWithValue("@posted", "0")
                    Else
                        SQLCommand.Parameters.AddWithValue("@posted", columns(15))
                    End If

                    'loaded here
                    If String.Equals("TRUE", columns(16), StringComparison.InvariantCultureIgnoreCase) Then
                        SQLCommand.Parameters.AddWithValue("@loaded", "1")
                    ElseIf String.Equals("FALSE", columns(16), StringComparison.InvariantCultureIgnoreCase) Then
                        SQLCommand.Parameters.AddWithValue("@loaded", "0")
                    Else
                        SQLCommand.Parameters.AddWithValue("@loaded", columns(16))
                    End If

                    SQLCommand.ExecuteNonQuery()

                    ' These keys are remembered for the next line's comparison. They are saved
                    ' only after a successful insert.
                    invoice = columns(1).ToString.ToUpper.Trim
                    branchcode = columns(0).ToString.ToUpper.Trim

                Loop

            End Using

            MsgBox("Record Exported")

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' The connection is closed whether the import succeeded or failed.
            conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Parses the XML file into a DataSet, takes its first table only, and hands it to
    ''' doBulkInsert. DTDs are prohibited and no resolver is set, so no external entities or DTDs
    ''' are fetched while parsing. If the XML yields no table, Tables(0) throws and the error is
    ''' shown.
    ''' </summary>
    Private Sub ReadFileWithDatatable()

        Dim dt As New DataTable
        Dim ds As New DataSet

        Try
            Using objSR As New StreamReader(Me.txtPath.Text)

                Dim settings As New XmlReaderSettings
                settings.DtdProcessing = DtdProcessing.Prohibit
                settings.XmlResolver = Nothing

                Using xmlRdr As XmlReader = XmlReader.Create(objSR, settings)
                    ds.ReadXml(xmlRdr)
                End Using
                dt = ds.Tables(0)

            End Using

            ' doBulkInsert rethrows its errors, so they end up in this Catch and its message box.
            doBulkInsert(dt)

            MsgBox("Record Imported", MsgBoxStyle.Information)

        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.Exclamation)
        End Try


    End Sub

    ''' <summary>
    ''' An empty table shows a message and returns before any connection is opened. Otherwise the
    ''' staging table is emptied, the rows are bulk-copied into it, and EXPORT_INSERT_INTO is run.
    ''' With no column mappings, SqlBulkCopy matches columns by position, so the XML's column order
    ''' must line up with EXPORT_SALES_TEMP.
    ''' </summary>
    Private Sub doBulkInsert(ByVal dt As DataTable)

        If dt.Rows.Count <= 0 Then
            MsgBox("No record to import")
            Exit Sub
        End If

        Try
 
            openconn()

            ' Truncating first leaves only this file's rows in the staging table when the stored
            ' procedure runs.
            SQLCommand = New SqlCommand("TRUNCATE TABLE EXPORT_SALES_TEMP", conn)
            SQLCommand.ExecuteNonQuery()

            Using sqlBulkCopy As SqlBulkCopy = New SqlBulkCopy(conn)
                sqlBulkCopy.DestinationTableName = "EXPORT_SALES_TEMP"

                sqlBulkCopy.WriteToServer(dt)
                sqlBulkCopy.Close()
            End Using

            SQLCommand = New SqlCommand("EXPORT_INSERT_INTO", conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.ExecuteNonQuery()

        Catch ex As Exception
            ' Any failure reaches the caller's message box. The Finally still closes the
            ' connection first.
            Throw ex
        Finally
            conn.Close()
        End Try
        

    End Sub

    ''' <summary>
    ''' Builds an empty table with typed columns: the sales fields, with dates as DateTime,
    ''' quantities and amounts as Double and the two flags as Boolean, plus LSNO and LOADDATE.
    ''' </summary>
    Private Function buildDatatable() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add("BRANCHCODE", GetType(System.String))
        dt.Columns.Add("INVOICE", GetType(System.String))
        dt.Columns.Add("INVDATE", GetType(System.DateTime))
        dt.Columns.Add("SMCODE", GetType(System.String))
        dt.Columns.Add("CUSTCODE", GetType(System.String))
        dt.Columns.Add("TERMS", GetType(System.String))
        dt.Columns.Add("PCODE", GetType(System.String))
        dt.Columns.Add("PNAME", GetType(System.String))
        dt.Columns.Add("CASE", GetType(System.Double))
        dt.Columns.Add("PCS", GetType(System.Double))
        dt.Columns.Add("QTYLOOSE", GetType(System.Double))
        dt.Columns.Add("COST_FL", GetType(System.Double))
        dt.Columns.Add("COST_LS", GetType(System.Double))
        dt.Columns.Add("AMT_DISC", GetType(System.Double))
        dt.Columns.Add("TOT_PRICE", GetType(System.Double))
        dt.Columns.Add("POSTED", GetType(System.Boolean))
        dt.Columns.Add("LOADED", GetType(System.Boolean))
        dt.Columns.Add("LSNO", GetType(System.String))
        dt.Columns.Add("LOADDATE", GetType(System.DateTime))

        Return dt
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The import runs only when the user confirms with OK.
        If MsgBox("Sure to Import?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ReadFileWithDatatable()
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        If MsgBox("Sure to delete invoice?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            DeleteInvoice()
        End If

    End Sub

    ''' <summary>
    ''' Deletes export_sales rows whose invdate falls between the two pickers' values. BETWEEN
    ''' includes both ends, and .Date drops the time of day from each picker.
    ''' </summary>
    Private Sub DeleteInvoice()

        Try
            openconn()
            SQLCommand = New SqlCommand("delete from export_sales where invdate between @date1 and @date2", conn)
            SQLCommand.Parameters.AddWithValue("@date1", Date1.Value.Date)
            SQLCommand.Parameters.AddWithValue("@date2", Date2.Value.Date)
            SQLCommand.ExecuteNonQuery()
            MsgBox("Record Deleted", MsgBoxStyle.Exclamation)

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Works like BrowseFile but for .txt files, filling txtPath2, which ReadCustomer reads.
    ''' </summary>
    Private Sub BrowseFile2()
        Try

            Dim OFD As New OpenFileDialog
            With OFD

                .InitialDirectory = "c:\"
                .Filter = "text file (*.txt)| *.txt"
                .FilterIndex = 2

            End With

            If OFD.ShowDialog = DialogResult.OK Then

                txtPath2.Text = OFD.FileName
                AccessFile = txtPath2.Text

            End If

        Catch ex As Exception

            MsgBox(ex.Message.ToString)

        End Try
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        BrowseFile2()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If MsgBox("Sure to Import?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ReadCustomer()
        End If

    End Sub

    ''' <summary>
    ''' Reads a tab-delimited customer file with at least 15 fields per line. A line is skipped when
    ''' recordexist reports its trimmed, upper-cased code in customer.custcode. Otherwise
    ''' customer_add is called with the line's raw fields.
    ''' </summary>
    Private Sub ReadCustomer()

        Dim lines As String
        Dim columns() As String

        Try

            openconn()

            Using objReader As New StreamReader(Me.txtPath2.Text)

                Do While objReader.Peek() >= 0

                    lines = objReader.ReadLine()

                    columns = lines.Split(vbTab)

                    If Not recordexist(columns(0).ToString.ToUpper.Trim, "customer", "custcode", conn) Then
                        SQLCommand = New SqlCommand("customer_add", conn)
                        SQLCommand.CommandType = CommandType.StoredProcedure

                        SQLCommand.Parameters.AddWithValue("@custcode", columns(0))
                        SQLCommand.Parameters.AddWithValue("@custname", columns(1))
                        SQLCommand.Parameters.AddWithValue("@accounTcode", columns(2))
                        SQLCommand.Parameters.AddWithValue("@address1", columns(3))
                        SQLCommand.Parameters.AddWithValue("@address2", columns(4))
                        SQLCommand.Parameters.AddWithValue("@contact", columns(5))
                        SQLCommand.Parameters.AddWithValue("@areacode", columns(6))
                        SQLCommand.Parameters.AddWithValue("@chncode", columns(7))
                        SQLCommand.Parameters.AddWithValue("@smcode", columns(8))
                        SQLCommand.Parameters.AddWithValue("@terms", columns(9))
                        ' Val reads the leading numeric part of the text and gives 0 when there is
                        ' none. For example, "12.5%" becomes 12.5 and "abc" becomes 0.
                        SQLCommand.Parameters.AddWithValue("@disc1", Val(columns(10)))
                        SQLCommand.Parameters.AddWithValue("@disc2", Val(columns(11)))
                        SQLCommand.Parameters.AddWithValue("@disc3", Val(columns(12)))
                        SQLCommand.Parameters.AddWithValue("@ps", Val(columns(13)))
                        SQLCommand.Parameters.AddWithValue("@creditline", Val(columns(14)))

                        ' Each added customer is stamped with the current UserId and UserName,
                        ' trimmed and upper-cased.
                        SQLCommand.Parameters.AddWithValue("@userid", UserId.Trim.ToUpper)
                        SQLCommand.Parameters.AddWithValue("@username", UserName.Trim.ToUpper)

                        SQLCommand.ExecuteNonQuery()

                    End If

                Loop

            End Using

            ' This message is reached only after every line has been processed without an
            ' exception.
            MsgBox("Record Exported")

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' The connection is closed even when a line fails partway through the file.
            conn.Close()
        End Try

    End Sub

End Class
