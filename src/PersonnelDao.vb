''' <summary>
''' Data access for the warehouse personnel (WAREHOUSE_PERSONNEL) that frmOrder creates; the
''' personnel screen itself reads and writes the table through AbstractCrud.
''' </summary>
Public Class PersonnelDao
End Class
