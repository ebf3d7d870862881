''' <summary>
''' Returns a view's data and its list as tables, by view id.
''' </summary>
Public Interface IViewDao
    Function getViewData(ByVal viewId As String) As DataTable
    Function getViewList(ByVal viewId As String) As DataTable
End Interface
