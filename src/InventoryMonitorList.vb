''' <summary>
''' List definition over PRODUCT_INVENTORY with one row per product, keyed and sorted by PCODE, and
''' with no entry form or archive field.
''' </summary>
Public Class InventoryMonitorList
	Implements SyvaNex.ICrudList

	Public Function TableName() As String Implements ICrudList.TableName
		Return "PRODUCT_INVENTORY"
	End Function

	Public Function TableDisplayName() As String Implements ICrudList.TableDisplayName
		Return "Product Inventory"
	End Function

	Public Function FieldList() As List(Of String) Implements ICrudList.FieldList
		Dim fl As New List(Of String)
		fl.Add("PCODE")
		fl.Add("PNAME")
		' Names containing spaces are kept in SQL Server bracket quoting, and new ones need the
		' brackets too.
		fl.Add("[GOOD STOCK]")
		fl.Add("[BAD STOCK]")
		fl.Add("[PHYSICAL GOOD]")
		fl.Add("[PHYSICAL BAD]")
		fl.Add("[SALES ORDER]")
		fl.Add("[RECEIVING]")
		fl.Add("[RETURN GOOD]")
		fl.Add("[RETURN BAD]")
		fl.Add("[SPOILAGE]")
		fl.Add("[DM GOOD]")
		fl.Add("[DM BAD]")
		fl.Add("[STOCK TRANSFER]")
		fl.Add("[GAIN ADJUST GOOD]")
		fl.Add("[GAIN ADJUST BAD]")
		fl.Add("[LOST ADJUST GOOD]")
		fl.Add("[LOST ADJUST BAD]")
		Return fl
	End Function

	Public Function KeyField() As String Implements ICrudList.KeyField
		Return "PCODE"
	End Function

	Public Function SortField() As String Implements ICrudList.SortField
		Return "PCODE"
	End Function

	Public Function DataEntryForm() As ICrudListEntryBridge Implements ICrudList.DataEntryForm
		Return Nothing
	End Function

	Public Function HasArchiveField() As Boolean Implements ICrudList.HasArchiveField
		Return False
	End Function

	Public Function SearchFieldList() As List(Of String) Implements ICrudList.SearchFieldList
        ' Only code and name are searchable, not the stock columns.
        Dim fl As New List(Of String) From {"PCODE", "PNAME"}
        Return fl
    End Function


End Class
