''' <summary>
''' View, new and delete actions for loading summaries, keyed by LSNO in LS_HEAD. An unposted summary
''' opens in frmLSPost, a posted one in frmLSPosted; only unposted summaries are deleted.
''' </summary>
Public Class LoadingSummaryAction
    Implements IViewAction

    Public Sub actionNew() Implements IViewAction.actionNew
        ' The default frmLSPost instance is used, the same one that actionView fills for an
        ' unposted summary.
        With frmLSPost
            .Visible = True
            .BringToFront()
            .newLS()
            .txtNo.Focus()
        End With
    End Sub

    Public Sub actionView(key As String) Implements IViewAction.actionView
        ' Existence is checked first because recordIsPosted gives False for a missing number too,
        ' which would open frmLSPost on a summary that isn't there.
        If recordexist(key, "LS_HEAD", "LSNO") = False Then
            MsgBox("Unable to find record for loading summary number " & key, MsgBoxStyle.Exclamation)
            Return
        End If
        Try
            ' Only POSTED equal to '1' routes to frmLSPosted; any other value, null included,
            ' opens frmLSPost.
            If recordIsPosted(key, "LS_HEAD", "LSNO", "POSTED", "1") Then
                With frmLSPosted
                    .Visible = True
                    .BringToFront()
                    .txtNo.Text = key
                    .loadLS()
                End With
            Else
                With frmLSPost
                    .Visible = True
                    .BringToFront()
                    .txtNo.Text = key
                    .loadLS()
                End With
            End If
        Catch ex As Exception
            MsgBox("Problem loading loading summary with number " & key)
        End Try
    End Sub

    Public Function actionDelete(key As String) As Boolean Implements IViewAction.actionDelete
        ' Stays False on every refusal, on cancel and on a failed delete, so the list reloads only
        ' after DeleteLS returns without error.
        Dim result As Boolean = False
        If recordexist(key, "LS_HEAD", "LSNO") = False Then
            MsgBox("Unable to find record for loading summary number " & key, MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(key, "LS_HEAD", "LSNO", "POSTED", "1") Then
            MsgBox("Unable to delete, loading summary # " & key.Trim() & " is already posted", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Are you sure to delete Loading summary # : " & key.Trim() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                Call New LoadingSummaryDao().DeleteLS(key)
                result = True
                ' result is set before this message, so the caller reloads even if the user just
                ' closes it.
                MsgBox("Loading summary entry deleted.", MsgBoxStyle.Exclamation)
            Catch ex As Exception
                MsgBox("Problem deleting loading summary entry", MsgBoxStyle.Exclamation)
            End Try
        End If
        Return result
    End Function

    ''' <summary>
    ''' A new summary can always be started from the list.
    ''' </summary>
    Public Function showNewButton() As Boolean Implements IViewAction.showNewButton
        Return True
    End Function
End Class
