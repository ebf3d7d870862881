''' <summary>
''' A replenishment plan for one supplier: its products' buffer (the product's buffer cases, the
''' offtake over a date range, or that offtake a week), projected and less the stock on hand, gives
''' the suggested order in cases. Plans are saved, reopened, deleted, and turned into a purchase order.
''' </summary>
Public Class frmReplenishment
    ''' <summary>
    ''' The one data access object for plans, buffers and items.
    ''' </summary>
    Dim dao As New ReplenishmentDao
    ''' <summary>
    ''' The plan's lines, from Generate or Open. Save and Create PO read it, and it is Nothing after
    ''' New.
    ''' </summary>
    Dim table As DataTable
    ''' <summary>
    ''' 0 means the plan is unsaved. Save and Open set it, and it decides insert or update. Delete
    ''' needs it to be non-zero.
    ''' </summary>
    Dim id As Integer

    Private Sub frmReplenishment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sizing stays off: Mono's grid throws sizing new columns as it binds.
        Data.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        Me.MdiParent = frmMain
        With cboSupplier
            ' The supplier code is both shown and the value. Generate and Save read the code from
            ' cboSupplier.Text.
            .DataSource = New SupplierDao().getSupplierList
            .DisplayMember = "SPCODE"
            .ValueMember = "SPCODE"
        End With
        ' Fills the list of saved plans for Open.
        loadSaved()
    End Sub

    ''' <summary>
    ''' False starts a new, unsaved plan; True keeps the plan on screen for updating.
    ''' </summary>
    Public Sub setUpdateMode(updateMode As Boolean)
        ' Passing True changes nothing.
        If updateMode Then Exit Sub
        ' With id at 0, the next save inserts a new plan.
        id = 0
        txtName.Text = ""
        dtDate.Value = Now
        ' Index 0 takes the product-buffer branch in Generate.
        cboBase.SelectedIndex = 0
        txtProjection.Text = "0"
        txtBuffer.Text = "0"
        ' Unbinding the grid and dropping the table makes Save and Create PO refuse until Generate
        ' runs again.
        Data.DataSource = Nothing
        table = Nothing
    End Sub

    Private Sub loadSaved()
        With cboSaved
            .DataSource = dao.getSaveRelenishmentList
            .DisplayMember = "NAME"
            .ValueMember = "ID"
        End With
    End Sub

    Private Sub btnGenerate_Click(sender As Object, e As EventArgs) Handles btnGenerate.Click
        ' The supplier must be typed or chosen before any query runs.
        If cboSupplier.Text.Trim = "" Then
            MsgBox("Supplier is required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            Dim spcode As String = cboSupplier.Text.Trim.ToUpper
            Dim buffers As Dictionary(Of String, Double)
            ' Index 1 uses the offtake over the date range, and 2 uses that offtake per week from
            ' txtWeeks. Any other index, including -1, uses each product's buffer.
            Select Case cboBase.SelectedIndex
                Case 1
                    buffers = dao.getBuffereByProductOfftake(spcode, dtFrom.Value, dtTo.Value)
                Case 2
                    buffers = dao.getBuffereByProductOfftakeWeek(spcode, dtFrom.Value, dtTo.Value, Val(txtWeeks.Text))
                Case Else
                    buffers = dao.getBuffereByProductBuffer(spcode)
            End Select
            ' The supplier's products, with their inventory and the other columns saved below.
            table = dao.getReplenishmentItems(spcode)
            ' Val reads a blank or non-numeric override as 0, which means no override.
            Dim override As Double = Val(txtBuffer.Text)
            For Each r As DataRow In table.Rows
                Dim b As Double = 0
                ' A product missing from the buffers gets 0, because TryGetValue sets b to its
                ' default on a miss.
                buffers.TryGetValue(r("CODE").ToString, b)
                ' OFFTAKE_AVE is overwritten only for the offtake bases. Under the product-buffer
                ' base it keeps the value from the item query.
                If cboBase.SelectedIndex > 0 Then r("OFFTAKE_AVE") = b
                ' A buffer override above zero replaces every product's buffer.
                r("BUFFER") = If(override > 0, override, b)
                ' For example a buffer of 10 cases, projection 20% and 3 cases on hand suggest 9.
                r("SUGGESTED PO") = Math.Max(0, Math.Ceiling(r("BUFFER") * (1 + Val(txtProjection.Text) / 100) - r("INVENTORY")))
            Next
            ' Bound after every row is computed, so the grid shows the finished figures.
            Data.DataSource = table
        Catch ex As Exception
            MsgBox("Error generating replenishment. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' A plan must be generated or opened before it can be saved.
        If table Is Nothing OrElse table.Rows.Count = 0 Then
            MsgBox("Nothing to save, generate first", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If txtName.Text.Trim = "" Then
            MsgBox("Name is required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            Dim spcode As String = cboSupplier.Text.Trim.ToUpper
            ' The insert returns the new id, which is kept so the next save updates this plan.
            If id = 0 Then
                id = dao.saveReplenishment(txtName.Text.Trim.ToUpper, dtDate.Text, spcode, cboBase.Text, Val(txtWeeks.Text), dtFrom.Text, dtTo.Text,
                                           Val(txtProjection.Text), Val(txtBuffer.Text))
            Else
                dao.updateReplenishment(id, txtName.Text.Trim.ToUpper, dtDate.Text, spcode, cboBase.Text, Val(txtWeeks.Text), dtFrom.Text, dtTo.Text,
                                        Val(txtProjection.Text), Val(txtBuffer.Text))
                ' The old lines are removed after the head update and re-added below with fresh
                ' numbers.
                dao.deleteReplenishmentItem(id)
            End If
            ' Lines are numbered from 1 in table order.
            Dim num As Integer = 1
            For Each r As DataRow In table.Rows
                ' Every column is saved as it stands, including the suggested order and any values
                ' loaded by Open.
                dao.saveReplenishmentItem(id, num, r("CODE"), r("DESCRIPTION"), r("COST"), r("PRICE"), r("PACKAGING"), r("BUFFER"),
                                          r("ACTUAL_INVENTORY"), r("INVENTORY"), r("DISCREPANCY"), r("OFFTAKE_AVE"), r("SUGGESTED PO"))
                num += 1
            Next
            ' Refreshed so a new plan's name appears in the saved list.
            loadSaved()
            MsgBox("Replenishment saved")
        Catch ex As Exception
            MsgBox("Error saving replenishment. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        If cboSaved.SelectedValue Is Nothing Then Exit Sub
        Try
            Dim head As DataTable = dao.getRelenishmentHead(cboSaved.SelectedValue)
            If head.Rows.Count = 0 Then Exit Sub
            With head.Rows(0)
                ' Keeping the opened id makes the next save update this plan.
                id = .Item("ID")
                txtName.Text = .Item("NAME").ToString
                ' Selected by code, because code is the supplier combo's value.
                cboSupplier.SelectedValue = .Item("SPCODE").ToString
                ' Setting the text reselects the saved base, so a later Generate uses the same
                ' branch.
                cboBase.Text = .Item("BASE_ON").ToString
                ' A null date leaves that picker as it was.
                If Not IsDBNull(.Item("INV_DATE")) Then dtDate.Value = .Item("INV_DATE")
                If Not IsDBNull(.Item("START_DATE")) Then dtFrom.Value = .Item("START_DATE")
                If Not IsDBNull(.Item("END_DATE")) Then dtTo.Value = .Item("END_DATE")
                txtWeeks.Text = .Item("NUMBER_OF_MONTHS").ToString
                txtProjection.Text = .Item("PROJECTION").ToString
                txtBuffer.Text = .Item("BUFFER_OVERRIDE").ToString
            End With
            ' Saved lines load as stored. Changing the projection or buffer has no effect until
            ' Generate is run.
            table = dao.getRelenishmentSaveItems(id)
            Data.DataSource = table
        Catch ex As Exception
            MsgBox("Error loading replenishment. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Only a saved or opened plan has a row to delete.
        If id = 0 Then
            MsgBox("Record do not exist for deletion", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Sure to delete the record", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Try
                dao.deleteReplenishment(id)
                ' After deleting, the form resets to a new plan and the saved list is refreshed.
                setUpdateMode(False)
                loadSaved()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub btnCreatePO_Click(sender As Object, e As EventArgs) Handles btnCreatePO.Click
        ' Nothing happens until a plan is generated or opened.
        If table Is Nothing Then Exit Sub
        With frmPurchase
            .Visible = True
            .BringToFront()
            ' The supplier code and the lines as shown, including unsaved changes, are handed to
            ' frmPurchase.
            .loadReplenishment(cboSupplier.Text.Trim.ToUpper, table)
        End With
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ' Starts a blank, unsaved plan.
        setUpdateMode(False)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
