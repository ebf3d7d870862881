''' <summary>
''' Stock changes made outside the receiving, transfer and count screens.
''' </summary>
Public Class InventoryDao
    Inherits BaseDao

    ''' <summary>
    ''' Adds good and bad (signed; a negative quantity is a loss) to the product's stock.
    ''' </summary>
    Public Sub addAdjustment(ByVal pcode As String, ByVal pname As String, ByVal spcode As String, ByVal good As Double, ByVal bad As Double)
        executeSP("INVENTORY_ADJUSTMENT_ADD", New Dictionary(Of String, Object) From {
            {"@PCODE", pcode}, {"@PNAME", pname}, {"@SPCODE", spcode}, {"@GOOD", good}, {"@BAD", bad}, {"@USERID", Globals.UserId}})
    End Sub
End Class
