''' <summary>
''' Actions of the stock check list (SCH001), keyed by STOCK_CHECK.REFERENCE. A stock check has no
''' entry screen: the list's detail grid shows its lines, so only Delete acts.
''' </summary>
Public Class StockCheckAction
    Implements IViewAction

    Public Sub actionNew() Implements IViewAction.actionNew
    End Sub

    Public Sub actionView(key As String) Implements IViewAction.actionView
        If recordexist(key, "STOCK_CHECK", "REFERENCE") = False Then
            MsgBox("Unable to find record for stock check # " & key, MsgBoxStyle.Exclamation)
        End If
    End Sub

    Public Function actionDelete(key As String) As Boolean Implements IViewAction.actionDelete
        If recordexist(key, "STOCK_CHECK", "REFERENCE") = False Then
            MsgBox("Unable to find record for stock check # " & key, MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Are you sure to delete stock check # : " & key.Trim() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                Call New StockCheckDao().delete(key)
                MsgBox("Stock check entry deleted.", MsgBoxStyle.Exclamation)
                Return True
            Catch ex As Exception
                MsgBox("Problem deleting stock check entry", MsgBoxStyle.Exclamation)
            End Try
        End If
        Return False
    End Function

    Public Function showNewButton() As Boolean Implements IViewAction.showNewButton
        Return False
    End Function
End Class
