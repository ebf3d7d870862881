''' <summary>
''' The time window in which physical inventory may be entered and posted (frmInventory.Schedule).
''' A save starts a new window; the latest one is in force.
''' </summary>
Public Class frmInventorySchedule
    Dim dao As New BaseDao

    Private Sub frmInventorySchedule_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ' Shows the window from the first row of INVENTORY_SCHEDULE_SELECT. When there is none,
        ' the pickers keep their defaults.
        Dim dt As DataTable = dao.querySP("INVENTORY_SCHEDULE_SELECT")
        If dt.Rows.Count > 0 Then
            dtFrom.Value = dt.Rows(0)("START_DATE")
            dtTo.Value = dt.Rows(0)("END_DATE")
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The yyyy-MM-dd HH:mm text sorts like time, so a string compare works. Seconds are
        ' dropped, so a window from 08:00:00 to 08:00:30 is refused.
        If Format(dtTo.Value, "yyyy-MM-dd HH:mm") <= Format(dtFrom.Value, "yyyy-MM-dd HH:mm") Then
            MsgBox("Invalid schedule, the end must be later than the start", MsgBoxStyle.Exclamation)
        Else
            Try
                ' Start and end are stored at minute precision, in the same format that was
                ' compared.
                dao.executeSP("INVENTORY_SCHEDULE_SAVE", New Dictionary(Of String, Object) From {
                    {"@START_DATE", Format(dtFrom.Value, "yyyy-MM-dd HH:mm")}, {"@END_DATE", Format(dtTo.Value, "yyyy-MM-dd HH:mm")}, {"@USERID", UserId}})
                MsgBox("Inventory schedule saved", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
