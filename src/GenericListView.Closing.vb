Partial Public Class GenericListView
    ''' <summary>
    ''' Lets ViewFactory build a fresh list the next time this screen is asked for.
    ''' </summary>
    Private Sub GenericListView_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ViewFactory.removeReference(viewId)
    End Sub
End Class
