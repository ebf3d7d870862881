''' <summary>
''' Product lookups by code and by barcode, the barcode update, and the product password that
''' guards the product screen (a SETUP row).
''' </summary>
Public Class ProductDao2
    Inherits BaseDao

    ''' <summary>
    ''' PCODE, PNAME, SPCODE, SPNAME, BARCODE, BARCODE_PCS, GOOD STOCK and BAD STOCK of one product.
    ''' </summary>
    Public Function getProduct(ByVal pcode As String) As DataTable
        Dim params As New Dictionary(Of String, Object)
        params.Add("@PCODE", pcode)
        Return querySP("PRODUCT_SELECT", params)
    End Function

    ''' <summary>
    ''' The product whose case barcode (BARCODE) or piece barcode (BARCODE_PCS) is the scanned code.
    ''' </summary>
    Public Function getProductCode(ByVal barcode As String) As DataTable
        Dim params As New Dictionary(Of String, Object)
        params.Add("@BARCODE", barcode)
        Return querySP("PRODUCT_SELECT_BARCODE", params)
    End Function

    Public Sub updateBarcode(ByVal pcode As String, ByVal caseBarcode As String, ByVal pcsBarcode As String)
        Dim params As New Dictionary(Of String, Object)
        params.Add("@PCODE", pcode)
        params.Add("@BARCODE", caseBarcode)
        params.Add("@BARCODE_PCS", pcsBarcode)
        params.Add("@USERID", Globals.UserId)
        params.Add("@USERNAME", Globals.UserName)
        executeSP("PRODUCT_UPDATE_BARCODE", params)
    End Sub

    Public Function getProductPassword() As String
        Dim dt As DataTable = querySP("PRODUCT_PASSWORD_SELECT")
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0)("PASSWORD").ToString
        End If
        Return ""
    End Function

    Public Sub updateProductPassword(ByVal password As String)
        Dim params As New Dictionary(Of String, Object)
        params.Add("@PASSWORD", password)
        executeSP("PRODUCT_PASSWORD_UPDATE", params)
    End Sub

End Class
