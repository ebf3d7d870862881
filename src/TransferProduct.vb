Imports System.Data.SqlClient
''' <summary>
''' Exports product rows for one supplier and company, and imports such rows by inserting or
''' updating them by pcode.
''' </summary>
Public Class TransferProduct
    Implements ITransferableItem
    Private m_dataTable As DataTable
    Private m_ExportFileName As String
    Private m_ImportFileName As String

    Public Sub New()
        m_dataTable = New DataTable
    End Sub

    Public Function getDataTable() As DataTable Implements ITransferableItem.getDataTable
        Return m_dataTable
    End Function

    ''' <summary>
    ''' Fills the table from the GetProductToExport stored procedure. On failure the message is
    ''' shown and the table is left empty and unnamed.
    ''' </summary>
    Public Sub generateExportDatatable(ByVal id As Integer, ByVal supplierID As String, ByVal companyID As String)
        Dim spcode As String = supplierID.Trim
        Dim companyCode As String = companyID.Trim

        ' Empty codes are sent as empty strings rather than Nothing.
        If String.IsNullOrEmpty(companyCode) Then
            companyCode = ""
        End If

        If String.IsNullOrEmpty(spcode) Then
            spcode = ""
        End If

        Try
            connection.OpenConn()
            SQLCommand = New SqlClient.SqlCommand("GetProductToExport", connection.conn)
            SQLCommand.CommandType = CommandType.StoredProcedure
            SQLCommand.Parameters.AddWithValue("@id", id)
            SQLCommand.Parameters.AddWithValue("@SPcode", spcode)
            SQLCommand.Parameters.AddWithValue("@CompanyID", companyCode)

            DA = New SqlDataAdapter()
            DA.SelectCommand = SQLCommand

            DS = New DataSet()
            ' Naming the table "item" lets WriteXml save it, and that name becomes the row element
            ' of the exported file.
            DA.Fill(DS, "item")
            m_dataTable = DS.Tables(0)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            m_dataTable = New DataTable
        Finally
            DA.Dispose()
            connection.conn.Close()
        End Try

    End Sub

    Public Function getExportFileName() As String Implements ITransferableItem.getExportFileName
        Return m_ExportFileName
    End Function

    Public Function getImportFileName() As String Implements ITransferableItem.getImportFileName
        Return m_ImportFileName
    End Function

    Public Sub setExportFileName(fileName As String) Implements ITransferableItem.setExportFileName
        m_ExportFileName = fileName
    End Sub

    Public Sub setImportFileName(fileName As String) Implements ITransferableItem.setImportFileName
        m_ImportFileName = fileName
    End Sub

    ''' <summary>
    ''' Rows are written one at a time with no transaction. An exception from the lookup or the DAO
    ''' ends the loop, keeps the earlier rows written and skips the summary.
    ''' </summary>
    Public Sub runImportData(datatable As DataTable) Implements ITransferableItem.runImportData

        Dim newProduct As Integer = 0
        Dim updatedProduct As Integer = 0

        For Each row As DataRow In datatable.Rows
            ' recordexist returns True when the pcode is already in product. False leads to an
            ' insert and True to an update.
            If isNewProduct(row("pcode")) = False Then
                ' Only rows the DAO reports as written are counted, so the two counts can add up
                ' to less than the row total.
                If InsertProduct(row) = True Then
                    newProduct += 1
                End If
            Else
                If UpdateProduct(row) Then
                    updatedProduct += 1
                End If
            End If
        Next
        MsgBox("Import product done: " & newProduct.ToString & " New product added. " & updatedProduct.ToString & " Updated product")
    End Sub

    Private Function isNewProduct(pcode As String) As Boolean
        Dim existFlag As Boolean = False
        Try
            existFlag = recordexist(pcode, "product", "pcode")
        Catch ex As Exception
            Throw ex
        End Try
        Return existFlag
    End Function

    Private Function InsertProduct(row As DataRow) As Boolean
        Dim insertFlag As Boolean = False
        Try
            Dim productDao As New ProductDao
            Dim Barcode As String = ""
            Dim SBarcode As String = ""
            Dim scode As String = ""
            Dim sName As String = ""
            Dim BufferCase As Double = 0
            ' These five columns may hold DBNull and then default to empty or zero. Every column
            ' read here must still exist in the table, or the lookup throws.
            If Not IsDBNull(row("barcode")) Then
                Barcode = row("barcode")
            End If
            If Not IsDBNull(row("barcode_pcs")) Then
                SBarcode = row("barcode_pcs")
            End If
            If Not IsDBNull(row("supplier_pcode")) Then
                scode = row("supplier_pcode")
            End If
            If Not IsDBNull(row("supplier_pname")) Then
                sName = row("supplier_pname")
            End If
            If Not IsDBNull(row("buffer_case")) Then
                BufferCase = row("buffer_case")
            End If
            ' All other columns are passed as read, DBNull included.
            insertFlag = productDao.insertProduct(row("spcode"), row("spname"), row("pcode"), row("pname"), row("unit_Use"), row("cost_use"), row("qtycase"), row("m_fl"), row("cost_fl"), row("qtyloose"), row("m_ls"), row("cost_ls"), row("sm1"), row("scheme1"), row("lsch1"), row("sm2"), row("scheme2"), row("lsch2"), row("sm3"), row("scheme3"), row("lsch3"), row("sm4"), row("scheme4"), row("lsch4"), row("ccode"), row("bcode"), row("lockna"), UserId, UserName, Barcode, scode, sName, BufferCase, SBarcode)

        Catch ex As Exception
            Throw ex
        End Try
        Return insertFlag
    End Function

    Private Function UpdateProduct(row As DataRow) As Boolean
        Dim updated_Flag As Boolean = False
        Try
            Dim productDao As New ProductDao
            Dim Barcode As String = ""
            Dim SBarcode As String = ""
            Dim scode As String = ""
            Dim sName As String = ""
            Dim BufferCase As Double = 0
            ' These are the same defaults as in InsertProduct, so keep the two lists in step.
            If Not IsDBNull(row("barcode")) Then
                Barcode = row("barcode")
            End If
            If Not IsDBNull(row("barcode_pcs")) Then
                SBarcode = row("barcode_pcs")
            End If
            If Not IsDBNull(row("supplier_pcode")) Then
                scode = row("supplier_pcode")
            End If
            If Not IsDBNull(row("supplier_pname")) Then
                sName = row("supplier_pname")
            End If
            If Not IsDBNull(row("buffer_case")) Then
                BufferCase = row("buffer_case")
            End If
            updated_Flag = productDao.updateProduct(row("spcode"), row("spname"), row("pcode"), row("pname"), row("unit_Use"), row("cost_use"), row("qtycase"), row("m_fl"), row("cost_fl"), row("qtyloose"), row("m_ls"), row("cost_ls"), row("sm1"), row("scheme1"), row("lsch1"), row("sm2"), row("scheme2"), row("lsch2"), row("sm3"), row("scheme3"), row("lsch3"), row("sm4"), row("scheme4"), row("lsch4"), row("ccode"), row("bcode"), row("lockna"), UserId, UserName, Barcode, scode, sName, BufferCase, SBarcode)
        Catch ex As Exception
            Throw ex
        End Try
        Return updated_Flag
    End Function

End Class
