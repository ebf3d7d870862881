''' <summary>
''' Opens and deletes remittance records from the RR table, keyed by RRNO, behind the IViewAction
''' interface. Viewing checks that the key exists, then opens frmRRPosted for records that
''' recordIsPosted reports as posted and frmRR for all others. Deleting runs a series of gates: a
''' date rule, a delete permission check, an existence check and a posted check, then asks the user
''' to confirm. The three DAO fields are created with each instance and shared by these checks.
''' </summary>
Public Class RemittanceAction
  Implements IViewAction
  Dim userDao As New UserDao
  Dim utilDao As New UtilDao
  Dim rrDao As New RemittanceDao
  Public Sub actionNew() Implements IViewAction.actionNew
    frmRR.Visible = True
    frmRR.BringToFront()
    ' A new entry opens frmRR with data disabled, while loadRR enables it before loading an
    ' existing key.
    frmRR.data.Enabled = False
  End Sub

  Public Sub actionView(key As String) Implements IViewAction.actionView
    If recordexist(key, "RR", "RRNO") = False Then
      MsgBox("Unable to find record for remittance number " & key, MsgBoxStyle.Exclamation)
    Else
      Try
        If recordIsPosted(key, "RR", "RRNO", "POSTINGL", "1") = True Then
          loadPostedRR(key)
        Else
          loadRR(key)
        End If
      Catch ex As Exception
        MsgBox("Problem loading Remittance with reference number " & key)
      End Try

    End If
  End Sub
  Private Sub loadRR(key As String)
    Try
      With frmRR
        .Visible = True
        .BringToFront()
        .txtNo.Text = key
        .data.Enabled = True
        .LoadUpdate()
        .loadRR()
      End With
    Catch ex As Exception
      MsgBox("Problem loading Remittance with reference number " & key)
    End Try
  End Sub

  Private Sub loadPostedRR(key As String)
    Try
      With frmRRPosted
        .txtNo.Text = key
        .Visible = True
        .BringToFront()
        .Loadhead()
        .LoadRR()
      End With
    Catch ex As Exception
      MsgBox("Problem loading posted Remittance with reference number " & key)
    End Try
  End Sub

  ''' <summary>
  ''' The first gate that fails shows its message and ends with False. The date is compared before
  ''' the record's existence is known, so the date lookups run even for a missing key.
  ''' </summary>
  Public Function actionDelete(key As String) As Boolean Implements IViewAction.actionDelete
    Dim result As Boolean = False
    Dim serverDate = utilDao.getServerDate
    Dim rrDate = rrDao.getRRDate(key)
    Dim hasbeChecked As Boolean = False
    ' For example, a remittance dated today passes directly. One from yesterday passes only if
    ' canUpdateRemittanceOnDifferentDate allows it for the user.
    If DateUtil.sameDate(serverDate, rrDate) Then
      hasbeChecked = True
    Else
      If userDao.canUpdateRemittanceOnDifferentDate() Then
        hasbeChecked = True
      Else
        MsgBox("Deletion of Remittance on different date is not allowed")
      End If
    End If
    If hasbeChecked = True Then
      ' Passing the date rule is not enough on its own. The user also needs delete permission.
      If userDao.canDeleteRemittance() = False Then
        MsgBox("Access denied")
      Else
        If recordexist(key, "RR", "RRNO") = False Then
          MsgBox("Unable to find record for remittance number " & key, MsgBoxStyle.Exclamation)
        Else
          If recordIsPosted(key, "RR", "RRNO", "POSTINGL", "1") = True Then
            MsgBox("Unable to delete, remittance # " & key.Trim() & " is already posted", MsgBoxStyle.Exclamation)
          Else
            If MsgBox("Are you sure to delete Remittance # : " & key.Trim() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
              Try
                ' The delete runs on a new RemittanceDao, not on the rrDao field.
                Dim rr As New RemittanceDao
                rr.delete(key)
                result = True
                MsgBox("Remittance entry deleted.", MsgBoxStyle.Exclamation)
              Catch ex As Exception
                MsgBox("Problem deleting remittance entry", MsgBoxStyle.Exclamation)
              End Try
            End If
          End If
        End If
      End If
    End If
    Return result
  End Function

  Public Function showNewButton() As Boolean Implements IViewAction.showNewButton
    Return True
  End Function
End Class
