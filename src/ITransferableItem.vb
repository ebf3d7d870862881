''' <summary>
''' Gives a table to export, holds export and import file names, and takes an imported table.
''' </summary>
Public Interface ITransferableItem
    Function getDataTable() As DataTable
    Function getExportFileName() As String
    Function getImportFileName() As String
    Sub setExportFileName(ByVal fileName As String)
    Sub setImportFileName(ByVal fileName As String)
    Sub runImportData(ByVal datatable As DataTable)
End Interface
