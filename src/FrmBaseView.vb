''' <summary>
''' Shows a configurable list view: view metadata fetched through viewDao supplies the title, search
''' and detail stored procedures and a key column, and each listed sub view becomes a link that
''' loads its own list. Lists from a sub view load on a background thread and are bound back on the
''' UI thread, while a whole-database search runs synchronously and switches the form into search
''' mode. Typing in the find box filters whichever of the two tables is current across its text
''' columns, and entering a row loads that row's detail into the second grid. An optional viewAction
''' supplies the open, new and delete buttons, all keyed by the current row's key column value.
''' </summary>
Public Class FrmBaseView
    Private viewDao As IViewDao
    Private viewAction As IViewAction
    Private viewId As String
    ''' <summary>
    ''' Sub view rows from getViewList, keyed by view_module_query_id; a duplicate id makes
    ''' loadSubViews fail at that row.
    ''' </summary>
    Private subViewDic As New Dictionary(Of String, DataRow)
    Private selectedSubViewId As String

    Private table As DataTable
    Private searchTable As DataTable
    ''' <summary>
    ''' Chooses whether Filter works on searchTable or table; set by runSearch and cleared by every
    ''' sub view load.
    ''' </summary>
    Private searchMode As Boolean = False
    ''' <summary>
    ''' Bracketed header texts of the grid's string columns, e.g. "[Name]", rebuilt after each bind
    ''' so Filter can try them in turn.
    ''' </summary>
    Private textColumn As New List(Of String)

    Private searchQuery As String
    Private detailQuery As String
    Private keyColumn As String
    Private baseDao As New BaseDao
    ''' <summary>
    ''' Kept so a delete in search mode can rerun the same search.
    ''' </summary>
    Private currentSearchValue As String
    Private reloadFailed As Boolean

    Public Sub setViewDao(ByVal mViewId, ByVal mViewDao)
        viewDao = mViewDao
        viewId = mViewId
    End Sub

    ''' <summary>
    ''' Either order of setAction and form load gives the right buttons, as initForm calls
    ''' updateButtons too.
    ''' </summary>
    Public Sub setAction(ByVal mAction)
        viewAction = mAction
        updateButtons()
    End Sub

    ''' <summary>
    ''' Reloads the current sub view on every activation, which also leaves search mode. The load
    ''' runs in the background, so Filter here still works on the previously loaded table. The
    ''' activation that follows a failed load's message is skipped, so the message doesn't repeat.
    ''' </summary>
    Private Sub FrmBaseView_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        If reloadFailed Then
            reloadFailed = False
            Exit Sub
        End If
        loadSubView(selectedSubViewId)
        Filter()
    End Sub

    Private Sub FrmBaseView_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ViewFactory.removeReference(viewId)
    End Sub

    Private Sub FrmBaseView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        initForm()
    End Sub

    ''' <summary>
    ''' Nothing after loadViewInfo runs unless the view record and its key column were found; the
    ''' first list itself is loaded by the Activated handler.
    ''' </summary>
    Private Sub initForm()
        updateButtons()
        UIUtil.MakeGridViewDoubleBuffered(grid)
        UIUtil.MakeGridViewDoubleBuffered(gridDetail)
        Dim success As Boolean = loadViewInfo()
        If success Then
            loadSubViews()
            For iCol As Integer = 0 To grid.Columns.Count - 1
                grid.Columns(iCol).ReadOnly = True 'only other module can update data
            Next
            ' Binding with an empty key gives the detail grid its columns so they can be made
            ' read-only below.
            loadDetail("")
            For iCol As Integer = 0 To gridDetail.Columns.Count - 1
                gridDetail.Columns(iCol).ReadOnly = True 'only other module can update data
            Next
        End If
    End Sub

    Private Sub updateButtons()
        If IsNothing(viewAction) Then
            Button4.Visible = False
            Button5.Visible = False
            Button2.Visible = False
        Else
            ' Only the new button depends on the action; open and delete show whenever an action
            ' is set.
            Button4.Visible = viewAction.showNewButton()
            Button5.Visible = True
            Button2.Visible = True
        End If
    End Sub

    Private Function loadViewInfo() As Boolean
        Dim success As Boolean = False
        Try
            ' This local table hides the form's table field, which holds list data.
            Dim table As DataTable = viewDao.getViewData(viewId)
            If table.Rows.Count > 0 Then
                lblTitle.Text = table.Rows(0)("NAME")
                Me.Text = table.Rows(0)("NAME")
                ' A NULL search query or key column reads as empty, which the checks below and
                ' runSearch report.
                searchQuery = table.Rows(0)("SEARCH_QUERY").ToString
                detailQuery = table.Rows(0)("DETAIL_QUERY")
                keyColumn = table.Rows(0)("KEY_COLUMN").ToString
                If String.IsNullOrEmpty(keyColumn) Then
                    MsgBox("Insufficient view information, missing KEY_COLUMN", MsgBoxStyle.Exclamation)
                Else
                    success = True
                End If
            Else
                MsgBox("Record for view id " & viewId & " is not found", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MsgBox("Problem getting view information", MsgBoxStyle.Exclamation)
        End Try
        Return success
    End Function

    Private Sub loadSubViews()
        panelParam.Controls.Clear()
        subViewDic.Clear()
        Try
            Dim subViewTable As DataTable = viewDao.getViewList(viewId)
            If subViewTable.Rows.Count > 0 Then
                Dim i As Integer = 1
                Dim leftPos As Integer = 10
                Dim topPos As Integer = 10
                Dim topIncrement As Integer = 30
                Dim firstViewId As String = ""
                ' Links are numbered from 1 and stacked 30 pixels apart, e.g. the third link sits
                ' at top 70.
                For Each dr As DataRow In subViewTable.Rows
                    Dim loadViewId As String = dr("view_module_query_id")
                    createLink(loadViewId, i & " " & dr("name"), leftPos, topPos)
                    i += 1
                    topPos += topIncrement
                    subViewDic.Add(loadViewId, dr)
                    If String.IsNullOrEmpty(firstViewId) Then
                        firstViewId = loadViewId
                    End If
                Next
                ' A sub view chosen earlier is kept when the links are rebuilt; otherwise the
                ' first listed one becomes current.
                If String.IsNullOrEmpty(selectedSubViewId) Then
                    selectedSubViewId = firstViewId
                End If
            End If
        Catch ex As Exception
            MsgBox("Problem listing sub views", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub createLink(ByVal id As String, ByVal linkText As String, ByVal linkLeft As Integer, ByVal linkTop As Integer)
        Dim linkLabel As New LinkLabel
        linkLabel.Text = linkText
        linkLabel.Left = linkLeft
        linkLabel.Top = linkTop
        linkLabel.Width = 250
        linkLabel.Tag = id

        panelParam.Controls.Add(linkLabel)
        AddHandler linkLabel.Click, AddressOf loadSubView
    End Sub

    Public Sub loadSubView(ByVal sender As Object, ByVal e As EventArgs)
        Dim linkLabel As LinkLabel = sender
        Dim viewId As String = linkLabel.Tag
        loadSubView(viewId)
    End Sub

    Public Sub loadSubView(ByVal viewId As String)
        Try
            ' An id missing from subViewDic, or Nothing before any sub view was listed, throws
            ' here and lands in the catch.
            Dim row As DataRow = subViewDic(viewId)
            lblDescription.Text = row("DESCRIPT")
            ' Only "SP" sub views load a list; for others only the description and selection
            ' change.
            If row("QUERY_TYPE").ToString.Equals("SP") Then
                loadListBySP(row("QUERY_NAME"))
                lblMode.Text = row("NAME")
            End If
            selectedSubViewId = viewId
            searchMode = False
        Catch ex As Exception
            reloadFailed = True
            MsgBox("Problem loading list", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Dim UpdateThreadStart As New System.Threading.ThreadStart(AddressOf BeginQuery)
    Dim CallDataBindToDataGrid As New MethodInvoker(AddressOf DataBindToDataGrid)
    Dim UpdateThread As System.Threading.Thread
    ''' <summary>
    ''' Name of the most recently requested stored procedure, written on the UI thread and read by
    ''' the worker to tell whether its result is still wanted.
    ''' </summary>
    Dim selectQueryOnThread As String

    ''' <summary>
    ''' Each call starts a new worker; an earlier one still running is not stopped, its result is
    ''' just discarded by BeginQuery.
    ''' </summary>
    Private Sub loadListBySP(ByVal sp As String)
        lblCount.Text = "Loading...."
        selectQueryOnThread = sp
        UpdateThread = New System.Threading.Thread(UpdateThreadStart)
        UpdateThread.IsBackground = True
        UpdateThread.Name = "UpdateThread"
        UpdateThread.Start()
    End Sub

    Sub Filter()
        Dim dv As New DataView
        Try
            If searchMode Then
                dv.Table = searchTable
            Else
                dv.Table = table
            End If

            ' With no text columns yet the grid keeps whatever it is bound to and no filter is
            ' applied.
            If textColumn.Count > 0 Then
                For Each column In textColumn
                    ' The columns are the last bound list's or search's; one this table lacks is skipped.
                    If Not dv.Table.Columns.Contains(column.Trim("["c, "]"c)) Then Continue For
                    ' Columns are tried in order and the first with any match wins; e.g. with
                    ' [Name] and [City], text matching no name but some city filters on [City]. If
                    ' none match, the last column's empty filter stays shown. Quotes are doubled
                    ' for the filter literal, so "O'Hara" becomes O''Hara.
                    dv.RowFilter = column & " like '*" & escapeLike(txtFind.Text.ToString).Replace("'", "''") & "*'"
                    If dv.Count = 0 Then
                    Else
                        Exit For
                    End If
                Next
                grid.DataSource = dv
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Return asks the database through the search query, while typing alone only filters rows
    ''' already loaded.
    ''' </summary>
    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = Keys.Return Then
            If String.IsNullOrEmpty(txtFind.Text.Trim) Then
                'do nothing
            Else
                currentSearchValue = txtFind.Text.Trim
                runSearch(currentSearchValue)
            End If
        ElseIf e.KeyCode = Keys.Down Then
            ' Together with grid_KeyDown this lets the arrow keys move between the find box and
            ' the grid.
            If grid.RowCount > 0 Then
                grid.Focus()
            End If
        End If
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        Filter()
    End Sub

    Private Sub setTextColumn()
        textColumn.Clear()
        For Each headerColumn As DataGridViewColumn In grid.Columns
            Dim mType As Type = headerColumn.ValueType
            ' HeaderText is used as the filter column name, so filtering relies on headers
            ' matching the table's column names.
            If (String.Compare("String", mType.Name, True) = 0) Then
                textColumn.Add("[" + headerColumn.HeaderText + "]")
            End If
        Next

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        txtFind.Text = ""
        currentSearchValue = ""
        ' Reloading the current sub view also clears search mode.
        loadSubView(selectedSubViewId)
        txtFind.Focus()
    End Sub

    Private Sub runSearch(ByVal searchValue As String)
        If String.IsNullOrEmpty(searchQuery) Then
            MsgBox("Sorry searching the whole database is not available this time. Missing search query", MsgBoxStyle.Exclamation)
        Else
            Try
                Dim dao As New BaseDao
                Dim p As New Dictionary(Of String, Object)
                p.Add("@param", searchValue)
                ' The search query receives the typed text as its only parameter, @param.
                searchTable = dao.querySP(searchQuery, p)
                ' Same table name as lists from BeginQuery.
                searchTable.TableName = "table"
                grid.DataSource = searchTable
                setTextColumn()
                lblMode.Text = "Search result for '" & txtFind.Text.Trim & "'"
                searchMode = True
            Catch ex As Exception
                MsgBox("Problem searching for the record", MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    Private Sub grid_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles grid.CellEnter
        ' Reads the key from the column named by KEY_COLUMN; the detail query gets it as @param.
        Dim key As String = grid(keyColumn, grid.CurrentRow.Index).Value
        loadDetail(key)
        loadCount()
    End Sub

    Private Sub loadDetail(ByVal key As String)
        Dim p As New Dictionary(Of String, Object)
        p.Add("@param", key)
        Dim detailTable As DataTable = baseDao.querySP(detailQuery, p)
        gridDetail.DataSource = detailTable
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub grid_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles grid.DataBindingComplete
        ' An empty list clears the detail grid by loading it with an empty key.
        If grid.RowCount <= 0 Then
            loadDetail("")
        End If
        loadCount()
    End Sub

    Private Sub grid_KeyDown(sender As Object, e As KeyEventArgs) Handles grid.KeyDown
        ' From the first row, any key sends focus back to the find box.
        If grid.CurrentCell IsNot Nothing AndAlso grid.CurrentCell.RowIndex = 0 Then
            txtFind.Focus()
        End If
    End Sub

    Private Sub loadCount()
        Try
            Dim countText As String = "No record found"
            If grid.RowCount <= 0 Then
                'do nothing
            Else
                ' CurrentRow is zero-based, so the third of ten rows reads "3 of 10"; a missing
                ' current row throws and leaves the label unchanged.
                countText = grid.CurrentRow.Index + 1 & " of " & grid.RowCount
            End If
            lblCount.Text = countText
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        txtFind.Focus()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If grid.RowCount <= 0 Then
            MsgBox("No selected record", MsgBoxStyle.Exclamation)
            Return
        End If

        If IsNothing(viewAction) Then
            Return
        End If

        Dim key As String = grid(keyColumn, grid.CurrentRow.Index).Value
        viewAction.actionView(key)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If IsNothing(viewAction) Then
            Return
        End If

        viewAction.actionNew()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If grid.RowCount <= 0 Then
            MsgBox("No selected record", MsgBoxStyle.Exclamation)
            Return
        End If

        If IsNothing(viewAction) Then
            Return
        End If

        Dim key As String = grid(keyColumn, grid.CurrentRow.Index).Value
        Dim success As Boolean = viewAction.actionDelete(key)
        If success Then
            ' Only a delete reported as successful refreshes the list, by the same route it was
            ' loaded.
            reLoadList()
        End If
    End Sub

    Private Sub reLoadList()
        If searchMode Then
            runSearch(currentSearchValue)
        Else
            loadSubView(selectedSubViewId)
        End If
        ' Reapplies the find box text to the current table.
        Filter()
    End Sub

    Private Sub BeginQuery()
        Dim dao As New BaseDao
        ' Copied so the check below can tell whether a newer request replaced it while the query
        ' ran.
        Dim sp As String = selectQueryOnThread
        Dim result As DataTable
        Try
            result = dao.querySP(sp)
        Catch ex As Exception
            ' Thrown on this thread it would end the program, so it is reported on the form's.
            Me.BeginInvoke(New MethodInvoker(Sub()
                                                 reloadFailed = True
                                                 MsgBox("Problem loading list", MsgBoxStyle.Exclamation)
                                             End Sub))
            Return
        End Try
        result.TableName = "table"
        ' A list asked for later (another view picked meanwhile) is the one shown.
        If sp <> selectQueryOnThread Then Return
        table = result
        ' Binding must happen on the UI thread, so it is queued there rather than done on the
        ' worker.
        Me.BeginInvoke(CallDataBindToDataGrid)
    End Sub

    Private Sub DataBindToDataGrid()
        grid.DataSource = table
        ' Text columns are rebuilt for the new columns before the next Filter.
        setTextColumn()
    End Sub

End Class
