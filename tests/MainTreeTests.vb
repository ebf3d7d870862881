Imports System.Text.RegularExpressions

''' <summary>
''' Every leaf node of every tree of the main window, clicked as a user clicks it, with the seeded
''' user: afterwards the screen its Case names is open (or, where the Case refuses, its message).
''' </summary>
Public Class MainTreeTests

    ''' <summary>Node text to the screen type its Case names, per tree handler, read from frmMain's pieces.</summary>
    Private Function CaseScreens() As Dictionary(Of String, Dictionary(Of String, String))
        ' Maps the lowercase name of every Form type in the program's assembly to its real name,
        ' so words in the Case bodies can be matched without regard to case.
        Dim forms = GetType(frmMain).Assembly.GetTypes().Where(Function(t) GetType(Form).IsAssignableFrom(t)).ToDictionary(Function(t) t.Name.ToLower, Function(t) t.Name)
        Dim result As New Dictionary(Of String, Dictionary(Of String, String))
        ' The test reads the program's source text at run time: every frmMain.*Menu*.vb file under
        ' src in the repository root.
        For Each file In IO.Directory.GetFiles(IO.Path.Combine(TestDb.RepoRoot(), "src"), "frmMain.*Menu*.vb")
            Dim text = IO.File.ReadAllText(file)
            ' Group 1 is the tree control named in the Handles clause. Group 2 is the handler body
            ' up to the first End Sub; Singleline lets the lazy match cross lines.
            For Each handler As Match In Regex.Matches(text, "Handles (\w+)\.NodeMouseClick(.*?)End Sub", RegexOptions.Singleline)
                Dim cases As New Dictionary(Of String, String)
                ' Each Case block runs up to the next Case or End Select line. The lookahead does
                ' not consume that line, so the next Case can still start its own match. Only the
                ' first quoted text after Case is taken as the node text.
                For Each block As Match In Regex.Matches(handler.Groups(2).Value, "Case ""([^""]+)""(.*?)(?=\n\s*Case |\n\s*End Select)", RegexOptions.Singleline)
                    ' The screen is the first whole word of the block that names a Form type other
                    ' than frmMain; a block containing "frmBank.Show()" maps to "frmBank".
                    Dim screen = Regex.Matches(block.Groups(2).Value, "\b(\w+)\b").Cast(Of Match).Select(Function(m) m.Value.ToLower).FirstOrDefault(Function(w) forms.ContainsKey(w) AndAlso w <> "frmmain")
                    ' A block that names no form maps to an empty string, which the test reads as
                    ' a list opened through ViewFactory.
                    cases(block.Groups(1).Value) = If(screen Is Nothing, "", forms(screen))
                Next
                ' Keyed by the lowercase tree name, to match the lookup by tree.Name.ToLower
                ' below.
                result(handler.Groups(1).Value.ToLower) = cases
            Next
        Next
        Return result
    End Function

    <Fact>
    Public Sub EveryLeafNodeOpensTheScreenItsCaseNames()
        TestDb.Init()
        Dim main = SyvaNex.My.MyProject.Forms.frmMain
        main.Show()
        Application.DoEvents()
        ' Dialogs that earlier tests left shown would refuse ShowDialog.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) Not x.IsMdiChild AndAlso x IsNot main).ToList()
            f.Hide()
        Next
        Dim screens = CaseScreens()
        Dim missing As New List(Of String)
        ' OnNodeMouseClick is protected, so it is called through reflection to raise
        ' NodeMouseClick as a real click does.
        Dim click = GetType(TreeView).GetMethod("OnNodeMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' CloseDialogs is on only while the nodes are clicked and is switched off before the
        ' assert.
        TestDb.CloseDialogs = True
        For Each tree In {main.tree1, main.Tree2, main.Tree3, main.Tree4, main.tree5, main.tree6, main.tree7, main.Tree8}
            Dim cases As Dictionary(Of String, String) = Nothing
            Dim own = screens.TryGetValue(tree.Name.ToLower, cases)
            For Each node In Leaves(tree.Nodes)
                Dim expected As New List(Of String)
                If Not own Then
                    ' The Cashier tree hands each node to the Credit and Collection or Accounting handler.
                    For Each other In {"tree7", "tree1"}
                        ' The node is expected to open what either of the two handlers names for
                        ' its text.
                        If screens(other).ContainsKey(node.Text) Then expected.Add(screens(other)(node.Text))
                    Next
                ElseIf cases.ContainsKey(node.Text) Then
                    expected.Add(cases(node.Text))
                End If
                ' Nodes that no handler names are skipped.
                If expected.Count = 0 Then Continue For
                TestDb.Messages.Clear()
                TestDb.Dialogs.Clear()
                Dim before = main.MdiChildren.Where(Function(c) c.Visible).ToList()
                Try
                    If own Then
                        click.Invoke(tree, {New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})
                    Else
                        ' Clearing the selection first means selecting the same node again still
                        ' counts as a change of selection.
                        tree.SelectedNode = Nothing
                        tree.SelectedNode = node
                    End If
                Catch ex As Exception
                    ' Reflection wraps the handler's exception in an outer one, so its inner
                    ' exception carries the handler's own message.
                    missing.Add(tree.Name & "/" & node.Text & ": " & If(ex.InnerException, ex).Message)
                    Continue For
                End Try
                Application.DoEvents()
                ' Counts as opened: the type names of the visible MDI children plus the dialogs
                ' TestDb recorded.
                Dim opened = main.MdiChildren.Where(Function(c) c.Visible).Select(Function(c) c.GetType().Name).Concat(TestDb.Dialogs)
                ' A Case that goes through ViewFactory names no screen: its list window is open.
                Dim ok = expected.Any(Function(x) If(x = "", main.MdiChildren.Any(Function(c) c.Visible AndAlso (TypeOf c Is GenericListView OrElse TypeOf c Is FrmBaseView)), opened.Contains(x)))
                ' A node fails only if nothing it expects was opened and no message was shown, so
                ' a Case that refuses with a message passes.
                If Not ok AndAlso TestDb.Messages.Count = 0 Then missing.Add(tree.Name & "/" & node.Text & " -> " & String.Join("|", expected))
            Next
        Next
        TestDb.CloseDialogs = False
        ' All failures are reported together in a single assert instead of stopping at the first.
        Assert.True(missing.Count = 0, String.Join("; ", missing))
    End Sub

    ''' <summary>The Cashier tree's two check nodes open the checks list, each in its own view.</summary>
    <Fact>
    Public Sub CashierCheckNodesOpenTheChecksListInTheirView()
        TestDb.Init()
        ' The delete lets the test run again without duplicate rows. CHK-T21A has no deposit
        ' reference, while CHK-T21B carries DP-T21.
        For Each q As String In {"DELETE FROM RR WHERE RRNO = 'RR-T21'",
                                 "INSERT INTO RR (RRNO, NUM, BANK_CODE, CHECKNO, CHECKDATE, AMOUNT) VALUES ('RR-T21', 1, 'BK21', 'CHK-T21A', '2031-06-01', 500)",
                                 "INSERT INTO RR (RRNO, NUM, BANK_CODE, CHECKNO, CHECKDATE, AMOUNT, DEPOSIT_REFERENCE) VALUES ('RR-T21', 2, 'BK21', 'CHK-T21B', '2031-06-01', 700, 'DP-T21')"}
            Call New BaseDao().executeRawSql(q)
        Next
        Dim main = SyvaNex.My.MyProject.Forms.frmMain
        main.Show()
        main.Button8.PerformClick()
        ' Checks that the grid holds a DataTable before casting it; AndAlso skips the cast while
        ' the grid holds anything else, so the poll below gets False instead of an exception.
        Dim listed = Function(check As String) TypeOf ViewFactory.getCheckView().grid.DataSource Is DataTable AndAlso
                         CType(ViewFactory.getCheckView().grid.DataSource, DataTable).Select("CHECKNO = '" & check & "'").Length > 0
        ' Each entry holds the node text, the expected mode label, the check that must be listed
        ' and the check that must not. "On hand" lists A, and "Deposited" lists B.
        For Each node In {({"Checks On Hand", "On hand", "CHK-T21A", "CHK-T21B"}), ({"Deposited Checks", "Deposited", "CHK-T21B", "CHK-T21A"})}
            main.Tree8.SelectedNode = Leaves(main.Tree8.Nodes).First(Function(n) n.Text = node(0))
            ' Polls for up to ten seconds, processing messages, because the list may fill only
            ' after the selection returns.
            Dim until = Now.AddSeconds(10)
            While Now < until AndAlso Not listed(node(2))
                Application.DoEvents()
            End While
            Assert.True(ViewFactory.getCheckView().Visible)
            Assert.Equal(node(1), ViewFactory.getCheckView().lblMode.Text)
            Assert.True(listed(node(2)))
            Assert.False(listed(node(3)))
        Next

        ' From the on-hand list, a search's deposit reference column takes part in the find box.
        Dim view = ViewFactory.getCheckView()
        ' Loads the on-hand subview again and waits until A is listed and B is not.
        view.loadSubView("CASH002-1")
        Dim wait = Now.AddSeconds(10)
        While Now < wait AndAlso Not (listed("CHK-T21A") AndAlso Not listed("CHK-T21B"))
            Application.DoEvents()
        End While
        view.txtFind.Text = "CHK-T21"
        TestDb.Key(view.txtFind, Keys.Enter)
        view.txtFind.Text = "DP-T21"
        ' After the search, the grid is bound to a DataView, and typing the deposit reference
        ' narrows it to the one row with DP-T21.
        Assert.Equal(1, CType(view.grid.DataSource, DataView).Count)

        ' A view with no lists shows its message once, not again on the activation its closing brings.
        Call New BaseDao().executeRawSql("INSERT INTO VIEW_MODULE (VIEW_MODULE_ID, NAME, DETAIL_QUERY, KEY_COLUMN) SELECT 'T33', 'No lists', 'CASH002_DETAIL', 'CHECKNO' WHERE NOT EXISTS (SELECT 1 FROM VIEW_MODULE WHERE VIEW_MODULE_ID = 'T33')")
        Dim empty As New FrmBaseView With {.MdiParent = main}
        empty.setViewDao("T33", New BaseViewDaoImpl)
        TestDb.Messages.Clear()
        empty.Show()
        Application.DoEvents()
        ' OnActivated is invoked through reflection to stand for the activation; the message must
        ' still appear exactly once.
        GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(empty, {EventArgs.Empty})
        Assert.Equal({"Problem loading list"}, TestDb.Messages)

        ' A list whose query fails says so and the program goes on.
        Call New BaseDao().executeRawSql("INSERT INTO VIEW_MODULE (VIEW_MODULE_ID, NAME, DETAIL_QUERY, KEY_COLUMN) SELECT 'T33F', 'Failing list', 'CASH002_DETAIL', 'CHECKNO' WHERE NOT EXISTS (SELECT 1 FROM VIEW_MODULE WHERE VIEW_MODULE_ID = 'T33F')")
        ' T33F's only list is an SP-type query naming T33_GONE, and loading it must fail with the
        ' same message instead of stopping the run.
        Call New BaseDao().executeRawSql("INSERT INTO VIEW_MODULE_QUERY (VIEW_MODULE_QUERY_ID, VIEW_MODULE_ID, NAME, QUERY_TYPE, QUERY_NAME) SELECT 'T33F-1', 'T33F', 'Gone', 'SP', 'T33_GONE' WHERE NOT EXISTS (SELECT 1 FROM VIEW_MODULE_QUERY WHERE VIEW_MODULE_QUERY_ID = 'T33F-1')")
        TestDb.Messages.Clear()
        Dim failing As New FrmBaseView With {.MdiParent = main}
        failing.setViewDao("T33F", New BaseViewDaoImpl)
        failing.Show()
        wait = Now.AddSeconds(10)
        ' Waits for up to ten seconds until the failure message is recorded.
        While Now < wait AndAlso TestDb.Messages.Count = 0
            Application.DoEvents()
        End While
        Assert.Equal({"Problem loading list"}, TestDb.Messages)
    End Sub

    <Fact>
    Public Sub CloseAllClosesTheScreensAndToolbarHidesTheToolStrip()
        TestDb.Init()
        Dim main = SyvaNex.My.MyProject.Forms.frmMain
        main.Show()
        SyvaNex.My.MyProject.Forms.frmBank.Visible = True
        SyvaNex.My.MyProject.Forms.frmAreaCode.Visible = True
        ' At least two screens are open before Close All, so emptying MdiChildren shows it closed
        ' more than one.
        Assert.True(main.MdiChildren.Length >= 2)
        main.CloseAllToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Assert.Empty(main.MdiChildren)
        main.ToolBarToolStripMenuItem.PerformClick()
        ' The first click hides the tool strip and unchecks the menu item; the second click
        ' restores both.
        Assert.False(main.ToolStrip.Visible Or main.ToolBarToolStripMenuItem.Checked)
        main.ToolBarToolStripMenuItem.PerformClick()
        Assert.True(main.ToolStrip.Visible And main.ToolBarToolStripMenuItem.Checked)
    End Sub

    ''' <summary>
    ''' Walks the tree depth first in display order and yields only nodes without children; nodes
    ''' that have children are never yielded themselves.
    ''' </summary>
    Private Iterator Function Leaves(ByVal nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        For Each n As TreeNode In nodes
            If n.Nodes.Count = 0 Then
                Yield n
            Else
                For Each c In Leaves(n.Nodes)
                    Yield c
                Next
            End If
        Next
    End Function
End Class
