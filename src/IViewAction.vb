Public Interface IViewAction
    Sub actionNew()
    Sub actionView(ByVal key As String)
    ''' <summary>True when something was deleted, so the list reloads.</summary>
    Function actionDelete(ByVal key As String) As Boolean
    Function showNewButton() As Boolean
End Interface
