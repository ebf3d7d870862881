''' <summary>
''' Opens and deletes invoice adjustment records from the INVOICE_ADJ table, keyed by INVADJNO, for
''' a view that dispatches through IViewAction. Viewing and deleting both start by checking that the
''' key exists, then branch on whether recordIsPosted matches POSTINGL against "1". Posted
''' adjustments open in frmADJPosted and unposted ones in frmInvAdj. Only unposted records can be
''' deleted, after the user confirms, through InvoiceAdjustmentsDao. Errors are reported in message
''' boxes and are never rethrown to the caller.
''' </summary>
Public Class InvoiceAdjustmentsAction
  Implements IViewAction
  Public Sub actionNew() Implements IViewAction.actionNew
    frmInvAdj.Visible = True
    frmInvAdj.BringToFront()
  End Sub
  Public Sub actionView(key As String) Implements IViewAction.actionView
    ' A missing key stops here with a warning, and no form is opened.
    If recordexist(key, "INVOICE_ADJ", "INVADJNO") = False Then
      MsgBox("Unable to find record for Adjustments number " & key, MsgBoxStyle.Exclamation)
    Else
      Try
        If recordIsPosted(key, "INVOICE_ADJ", "INVADJNO", "POSTINGL", "1") = True Then
          loadfrmADJPosted(key)
        Else
          loadfrmInvAdj(key)
        End If
      Catch ex As Exception
        MsgBox("Problem loading Adjustments with reference number " & key)
      End Try
    End If
  End Sub

  Public Function actionDelete(key As String) As Boolean Implements IViewAction.actionDelete
    Return isDeleted(key)
  End Function

  ''' <summary>
  ''' The key goes into txtNo before LoadADJ and LoadHead are called on the posted form.
  ''' </summary>
  Private Sub loadfrmADJPosted(key As String)
    Try
      With frmADJPosted
        .txtNo.Text = key
        .Visible = True
        .BringToFront()
        .LoadADJ()
        .LoadHead()
      End With
    Catch ex As Exception
      MsgBox("Problem loading posted Adjustments with reference number " & key)
    End Try
  End Sub
  Private Sub loadfrmInvAdj(key As String)
    Try
      With frmInvAdj
        .Visible = True
        .BringToFront()
        .txtNo.Text = key
        ' datainvadj is enabled before the update and detail loads run. actionNew leaves it
        ' untouched.
        .datainvadj.Enabled = True
        .LoadUpdate()
        .LoadINVADJ()
      End With
    Catch ex As Exception
      MsgBox("Problem loading Adjustments with reference number " & key)
    End Try
  End Sub

  ''' <summary>
  ''' Returns True only when the DAO delete finishes without throwing. A missing, posted, cancelled
  ''' or failed delete returns False, and every case except a cancel shows a message.
  ''' </summary>
  Private Function isDeleted(key As String) As Boolean
    Dim r As Boolean = False
    If recordexist(key, "INVOICE_ADJ", "INVADJNO") = False Then
      MsgBox("Unable to find record for Adjustments number " & key, MsgBoxStyle.Exclamation)
    Else
      If recordIsPosted(key, "INVOICE_ADJ", "INVADJNO", "POSTINGL", "1") = True Then
        MsgBox("Unable to delete, Adjustments # " & key.Trim() & " is already posted", MsgBoxStyle.Exclamation)
      Else
        ' Choosing Cancel leaves r False and shows nothing more.
        If MsgBox("Are you sure to delete Adjustments # : " & key.Trim() & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
          Try
            Dim iadj As New InvoiceAdjustmentsDao
            iadj.delete(key)
            r = True
            MsgBox("Adjustments entry deleted.", MsgBoxStyle.Exclamation)
          Catch ex As Exception
            MsgBox("Problem deleting Adjustments entry", MsgBoxStyle.Exclamation)
          End Try
        End If
      End If
    End If
    Return r
  End Function

  Public Function showNewButton() As Boolean Implements IViewAction.showNewButton
    Return True
  End Function
End Class
