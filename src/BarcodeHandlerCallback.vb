''' <summary>
''' A screen that receives scanned codes and decides whether scanning may start.
''' </summary>
Public Interface BarcodeHandlerCallback
    Sub barcodeHandlerCallBackFound(ByVal barcode As String)
    Function barcodeHandlerCallBackCanStartScanning() As Boolean
End Interface
