''' <summary>
''' New, view and delete for the deposit list (CASH001), keyed by DEPOSIT.REFERENCE. Posted
''' deposits open in frmDeposit too, whose Post button then reads Reopen.
''' </summary>
Public Class DepositListAction
    Implements IViewAction

    ''' <summary>
    ''' Shows frmDeposit parented to frmMain before it loads, as ViewFactory does with its lists.
    ''' </summary>
    Private Sub showDeposit()
        frmDeposit.MdiParent = frmMain
        frmDeposit.Visible = True
        frmDeposit.BringToFront()
    End Sub

    Public Sub actionNew() Implements IViewAction.actionNew
        showDeposit()
        frmDeposit.newEntry()
    End Sub

    Public Sub actionView(key As String) Implements IViewAction.actionView
        If recordexist(key, "DEPOSIT", "REFERENCE") = False Then
            MsgBox("Unable to find record for deposit reference " & key, MsgBoxStyle.Exclamation)
        Else
            Try
                showDeposit()
                frmDeposit.viewFromList(key)
            Catch ex As Exception
                MsgBox("Problem loading deposit with reference number " & key)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The checks of frmDeposit's Delete: the deposit exists, is not posted, and the user confirms.
    ''' </summary>
    Public Function actionDelete(key As String) As Boolean Implements IViewAction.actionDelete
        Dim result As Boolean = False
        If recordexist(key, "DEPOSIT", "REFERENCE") = False Then
            MsgBox("Deposit reference do not exist", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(key, "DEPOSIT", "REFERENCE", "POSTED", "1") Then
            MsgBox("Deposit already posted", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Are you sure to delete this record?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                Dim dao As New DepositDao
                dao.deleteDeposit(key)
                result = True
                MsgBox("Record delete", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Unable to delete deposit", MsgBoxStyle.Exclamation)
            End Try
        End If
        Return result
    End Function

    Public Function showNewButton() As Boolean Implements IViewAction.showNewButton
        Return True
    End Function
End Class
