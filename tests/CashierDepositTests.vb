''' <summary>
''' The deposit list's action and the check search, with frmDeposit, against the stand-in.
''' </summary>
Public Class CashierDepositTests
    Public Sub New()
        TestDb.Init()
        If Not MyProject.Forms.frmMain.Visible Then MyProject.Forms.frmMain.Show()
    End Sub

    ''' <summary>
    ''' A short name for MyProject.Forms, used inside the With block and the timer handler.
    ''' </summary>
    Private ReadOnly Property F As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property

    <Fact>
    Public Sub CheckSearchOffersTheChecksOnHandAndHandsTheTickedOnesToTheDeposit()
        CashierTests.Checks()
        Dim action As New DepositListAction
        Assert.True(action.showNewButton())
        action.actionNew()
        With F.frmDeposit
            .txtRef.Text = "DP6101"
            .dtDeposit.Value = New Date(2031, 5, 10)
            ' As the Add Check link does: the search opens as a dialog, where two checks are ticked
            ' and added.
            Dim offered As List(Of String) = Nothing
            ' ShowDialog blocks until the dialog closes, so a 50 ms timer does the user's part.
            ' Once the search is visible, the timer stops itself so it runs only once. It then
            ' ticks CHK6A and CHK6B and presses Select, which lets ShowDialog return.
            Dim pick As New Timer With {.Interval = 50}
            AddHandler pick.Tick, Sub()
                                      If Not F.CheckSearch.Visible Then Return
                                      pick.Stop()
                                      offered = CashierTests.Column(F.CheckSearch.data, "CHECKNO")
                                      For Each row As DataGridViewRow In F.CheckSearch.data.Rows
                                          ' The Or of the two comparisons ticks those two checks
                                          ' and clears every other row.
                                          row.Cells("SELECT").Value = offered(row.Index) = "CHK6A" Or offered(row.Index) = "CHK6B"
                                      Next
                                      F.CheckSearch.btnSelect.PerformClick()
                                  End Sub
            pick.Start()
            ' setMode must be called before ShowDialog. The empty list means no check is excluded
            ' yet.
            F.CheckSearch.setMode("DEPOSIT", .dtDeposit.Value, New ArrayList)
            F.CheckSearch.ShowDialog()
            Assert.Contains("CHK6A", offered)
            Assert.Contains("CHK6B", offered)
            Assert.DoesNotContain("CHK6C", offered)
            ' The grid keeps a blank entry line after the two added checks; the total counts only
            ' the two.
            Assert.Equal({"CHK6A", "CHK6B", ""}, CashierTests.Column(.data, "CHECK_NUMBER"))
            Assert.Equal("2", .txtTotal.Text)

            ' Saved, the deposit holds the two checks and not the blank entry line after them.
            .cboBank.SelectedValue = "BDO6"
            .btnSave.PerformClick()
            Assert.Contains("Record saved", TestDb.Messages)
            Assert.Equal({"CHK6A", "CHK6B"}, New DepositDao().getDepositItems("DP6101").Rows.Cast(Of DataRow).Select(Function(r) r("CHECK_NUMBER").ToString))

            ' A check already on the deposit is refused on another line and not counted twice.
            .loadFromSearch(New ArrayList({"chk6a"}))
            Assert.Contains("Check number CHK6A is already included in this deposit entry", TestDb.Messages)
            Assert.Equal("2", .txtTotal.Text)

            ' Checks already in the deposit are not offered again; an unknown check is refused.
            F.CheckSearch.setMode("DEPOSIT", New Date(2031, 5, 31), New ArrayList({"CHK6A", "CHK6B"}))
            ' The Where keeps only this test's checks. CHK6A and CHK6B are excluded by the list
            ' passed in.
            Assert.Equal({"CHK6C"}, CashierTests.Column(F.CheckSearch.data, "CHECKNO").Where(Function(c) c.StartsWith("CHK6")))
            .loadFromSearch(New ArrayList({"NOPE6"}))
            Assert.Contains("Check number NOPE6 do not exist", TestDb.Messages)
        End With
    End Sub

    <Fact>
    Public Sub APostedDepositCannotBeDeletedUntilReopened()
        CashierTests.Checks()
        CashierTests.SaveDeposit("CHK6A", "CHK6B")
        Dim action As New DepositListAction
        action.actionView("DP6101")
        With F.frmDeposit
            Assert.Equal("DP6101", .txtRef.Text)
            Assert.Equal("OPEN", .txtStatus.Text)
            Assert.Equal({"CHK6A", "CHK6B", ""}, CashierTests.Column(.data, "CHECK_NUMBER"))
            Assert.Equal("1,750.50", .txtReceived.Text)

            .btnPost.PerformClick()
            Assert.Contains("Record is posted", TestDb.Messages)
            Assert.Equal("POSTED", .txtStatus.Text)
            Assert.Equal("Reopen", .btnPost.Text)
            TestDb.Messages.Clear()
            ' The list action and the screen's Delete button each refuse, and each adds the same
            ' message once.
            Assert.False(action.actionDelete("DP6101"))
            .btnDelete.PerformClick()
            Assert.Equal({"Deposit already posted", "Deposit already posted"}, TestDb.Messages)
            Assert.True(recordexist("DP6101", "DEPOSIT", "REFERENCE"))

            .btnPost.PerformClick()
            Assert.Contains("Record is updated", TestDb.Messages)
            ' With Confirm false the delete is declined and returns False; with Confirm true it
            ' goes ahead.
            TestDb.Confirm = False
            Assert.False(action.actionDelete("DP6101"))
            TestDb.Confirm = True
            Assert.True(action.actionDelete("DP6101"))
            Assert.False(recordexist("DP6101", "DEPOSIT", "REFERENCE"))
            ' Deleting the deposit puts CHK6A back among the checks on hand.
            Assert.Contains("CHK6A", CashierTests.OnHand())
        End With
        ' An unknown reference gives a message naming it.
        action.actionView("DP6999")
        Assert.Contains("Unable to find record for deposit reference DP6999", TestDb.Messages)
    End Sub
End Class
