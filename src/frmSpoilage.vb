''' <summary>
''' Spoilage entry: spoiled goods to be written off the good stock. Type a new number (or a saved one
''' and Enter to change it), the form details and the lines, then Save; Post opens frmSpoilagePost.
''' </summary>
Public Class frmSpoilage
    Dim dao As New BaseDao
    Dim items As DataTable

    Private Sub frmSpoilage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        newSpoilage()
    End Sub

    Private Function no() As String
        Return txtNo.Text.ToString.ToUpper.Trim
    End Function

    Sub newSpoilage()
        For Each box As TextBox In {txtNo, txtFormNo, txtExtDoc, txtPreparedBy, txtReceiveBy}
            box.Text = ""
        Next
        dtFormDate.Value = Date.Now
        dtSpoilageDate.Value = Date.Now
        txtNo.Enabled = True
        loadItems()
    End Sub

    Sub loadItems()
        items = dao.querySP("SPOILAGE_ITEMS", New Dictionary(Of String, Object) From {{"@INVOICE", no()}})
        StockItems.bindLines(data, items)
        txtTotal.Text = StockItems.total(data)
    End Sub

    ''' <summary>Loads the saved spoilage in txtNo for changing; a posted one is refused.</summary>
    Sub loadSpoilage()
        If recordIsPosted(no(), "SPOILAGE", "INVOICE", "POSTED", "1") Then
            MsgBox("Spoilage # " & no() & " is already posted", MsgBoxStyle.Exclamation)
            Return
        End If
        Dim head As DataTable = dao.querySP("SPOILAGE_HEAD", New Dictionary(Of String, Object) From {{"@INVOICE", no()}})
        If head.Rows.Count = 0 Then Return
        With head.Rows(0)
            txtFormNo.Text = .Item("FORMNO") & ""
            txtExtDoc.Text = .Item("EXTDOCNO") & ""
            txtPreparedBy.Text = .Item("PREPAREDBY") & ""
            txtReceiveBy.Text = .Item("RECEIVEBY") & ""
            dtFormDate.Value = .Item("FORMDATE")
            dtSpoilageDate.Value = .Item("SPOILAGEDATE")
        End With
        loadItems()
        txtNo.Enabled = False
    End Sub

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter And no() <> "" Then
            If recordexist(no(), "SPOILAGE", "INVOICE") Then loadSpoilage() Else txtFormNo.Focus()
        End If
    End Sub

    Private Sub data_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles data.CellEndEdit
        StockItems.updateLine(data, e.RowIndex, data.Columns(e.ColumnIndex).Name)
        txtTotal.Text = StockItems.total(data)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        data.EndEdit()
        BindingContext(items).EndCurrentEdit()
        EntryLines.drop(data)
        Dim refused As String = StockItems.refusal(items)
        If no() = "" Then
            MsgBox("Spoilage no is required", MsgBoxStyle.Exclamation)
        ElseIf recordIsPosted(no(), "SPOILAGE", "INVOICE", "POSTED", "1") Then
            MsgBox("Unable to save, spoilage already posted", MsgBoxStyle.Exclamation)
        ElseIf txtNo.Enabled And recordexist(no(), "SPOILAGE", "INVOICE") Then
            MsgBox("Unable to save, spoilage no already exist", MsgBoxStyle.Exclamation)
        ElseIf refused <> "" Then
            MsgBox(refused, MsgBoxStyle.Exclamation)
        Else
            Try
                If txtNo.Enabled Then
                    dao.executeSP("SPOILAGE_ADD", New Dictionary(Of String, Object) From {{"@INVOICE", no()},
                        {"@FORMNO", txtFormNo.Text.ToUpper.Trim}, {"@PREPAREDBY", txtPreparedBy.Text.ToUpper.Trim},
                        {"@RECEIVEBY", txtReceiveBy.Text.ToUpper.Trim}, {"@FORMDATE", dtFormDate.Value.ToString("yyyy-MM-dd")},
                        {"@SPOILAGEDATE", dtSpoilageDate.Value.ToString("yyyy-MM-dd")}, {"@EXTDOCNO", txtExtDoc.Text.ToUpper.Trim},
                        {"@USERID", UserId}, {"@USERNAME", UserName}})
                Else
                    Call New SpoilageDao().updateHeader(no(), txtFormNo.Text.ToUpper.Trim, txtPreparedBy.Text.ToUpper.Trim,
                        txtReceiveBy.Text.ToUpper.Trim, dtFormDate.Value, dtSpoilageDate.Value, txtExtDoc.Text.ToUpper.Trim)
                End If
                StockItems.saveLines(no(), items, "SPOILAGE_ITEM_CLEAR", "SPOILAGE_ITEM_ADD")
                MsgBox("Record Save")
                txtNo.Enabled = False
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
        EntryLines.keep(data)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        newSpoilage()
        txtNo.Focus()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If recordexist(no(), "SPOILAGE", "INVOICE") = False Then
            MsgBox("Spoilage does not exist, please save the record first", MsgBoxStyle.Exclamation)
        Else
            With frmSpoilagePost
                .Visible = True
                .BringToFront()
                .txtNo.Text = no()
                .loadSpoilage()
            End With
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        With frmSpoilageView
            .Visible = True
            .BringToFront()
            .txtFind.Focus()
        End With
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub
End Class
