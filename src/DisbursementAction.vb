''' <summary>
''' View, new and delete actions for the cash disbursement list (ACCT001), keyed by
''' ACT_DISBURSEMENT.REFERENCE. Only an open disbursement is deleted.
''' </summary>
Public Class DisbursementAction
    Implements IViewAction

    Public Sub actionNew() Implements IViewAction.actionNew
        With frmAccDisbursement
            .Visible = True
            .BringToFront()
            .newEntry()
        End With
    End Sub

    Public Sub actionView(key As String) Implements IViewAction.actionView
        ' The reference is checked before the form is shown, so a missing disbursement is only
        ' reported and the form stays as it was.
        If recordexist(key, "ACT_DISBURSEMENT", "REFERENCE") = False Then
            MsgBox("Unable to find record for disbursement " & key, MsgBoxStyle.Exclamation)
        Else
            With frmAccDisbursement
                .Visible = True
                .BringToFront()
                .loadFromList(key)
            End With
        End If
    End Sub

    Public Function actionDelete(key As String) As Boolean Implements IViewAction.actionDelete
        If recordexist(key, "ACT_DISBURSEMENT", "REFERENCE") = False Then
            MsgBox("Unable to find record for disbursement " & key, MsgBoxStyle.Exclamation)
        ElseIf Not recordIsPosted(key, "ACT_DISBURSEMENT", "REFERENCE", "STATUS", "OPEN") Then
            MsgBox("Unable to delete, disbursement " & key.Trim & " is already signed", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Are you sure to delete disbursement " & key.Trim & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                ' True is returned only after deletePayment completes, which tells the caller the
                ' row is gone.
                Dim dao As New DisbursementDao
                dao.deletePayment(key)
                MsgBox("Disbursement deleted.", MsgBoxStyle.Information)
                Return True
            Catch ex As Exception
                ' A failed delete shows the error text and falls through to return False.
                MsgBox("Problem deleting disbursement. " & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
        ' False covers a missing record, a non-open status, a cancelled prompt and a failed
        ' delete.
        Return False
    End Function

    Public Function showNewButton() As Boolean Implements IViewAction.showNewButton
        Return True
    End Function
End Class
