' Main window that reads the connection and user values from the application settings and shows
' them in the status strip. It then reveals the buttons in Panel1 whose names match the menu names
' returned for the user. Each button hides all eight tree views through HideAll and shows one of
' them, filling the client area. The View menu toggles the tool strip and the status strip, and
' the Windows menu arranges or closes the MDI child forms. Closing this window ends the whole
' application.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ContentsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpMenu As ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ArrangeIconsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CloseAllToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NewWindowToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WindowsMenu As ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TileVerticalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TileHorizontalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents ToolStripStatusLabel As ToolStripStatusLabel
    ''' <summary>
    ''' Despite its name, this is the StatusStrip that holds the server, database, user and version
    ''' labels, and the View menu hides or shows it.
    ''' </summary>
    Friend WithEvents txtID As StatusStrip
    Friend WithEvents ToolStrip As ToolStrip
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents FileMenu As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents MenuStrip As MenuStrip
    Friend WithEvents ViewMenu As ToolStripMenuItem
    Friend WithEvents ToolBarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatusBarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button1 As Button
    Friend WithEvents tree1 As TreeView
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Tree2 As TreeView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents Tree3 As TreeView
    Friend WithEvents tree5 As TreeView
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents txtServer As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Friend WithEvents txtDB As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Friend WithEvents txtuserid As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As ToolStripStatusLabel
    Friend WithEvents txtName As ToolStripStatusLabel
    ''' <summary>
    ''' Shows the name from the first row of the user's company query, or keeps its designer text
    ''' when that query returns no rows.
    ''' </summary>
    Friend WithEvents lblCom As ToolStripLabel
    Friend WithEvents MyAccountToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button5 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents tree6 As TreeView
    Friend WithEvents Tree4 As TreeView
    Friend WithEvents Button6 As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Button7 As Button
    Friend WithEvents tree7 As TreeView
    Friend WithEvents Button8 As Button
    Friend WithEvents Tree8 As TreeView
    Friend WithEvents txtVersion As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel

    ''' <summary>
    ''' Created along with the form and reused by the load handler to fetch the user's menu names.
    ''' </summary>
    Private userDao As UserDao = New UserDao()
    Private m_ChildFormNumber As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the form holds no components that need a container, so it
        ' is checked before disposing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Takes the connection and the user from the settings, fills the status strip and shows the
    ''' buttons of the menus the user's group allows. Without a server the window still opens.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim settings = System.Configuration.ConfigurationManager.AppSettings
        connection.server = settings("Server")
        connection.db = settings("Database")
        connection.user = settings("User")
        connection.pass = settings("Password")
        ' Val reads the leading number and ignores the rest, so "2x" gives 2 and text with no
        ' leading digits gives 0.
        connection.LogInType = Val(settings("LogInType"))
        Globals.UserId = settings("UserId")
        Globals.UserName = settings("UserName")
        ' A relative folder is resolved against the startup folder, so with a startup folder of
        ' C:\App and "..\Data" the result is C:\Data. Combine returns an absolute folder
        ' unchanged.
        Globals.localDS = IO.Path.GetFullPath(IO.Path.Combine(Application.StartupPath, settings("LocalDataFolder")))
        txtServer.Text = connection.server
        txtDB.Text = connection.db
        txtuserid.Text = Globals.UserId
        txtName.Text = Globals.UserName
        txtVersion.Text = Application.ProductVersion
        ' Every tree starts hidden until a button is clicked.
        HideAll()
        Try
            Dim companies As DataTable = New CompanyDao().getAllCompanyUser(Globals.UserId)
            If companies.Rows.Count > 0 Then lblCom.Text = companies.Rows(0).Item("NAME").ToString
            ' Buttons are only ever made visible here, never hidden, so any button without a
            ' matching menu row keeps the visibility set in the designer.
            For Each row As DataRow In userDao.getUserMenus(Globals.UserId).Rows
                ' With searchAllChildren set to False, only direct children of Panel1 can match. A
                ' name with no match is skipped, and a repeated name just sets Visible again.
                Dim found() As Control = Panel1.Controls.Find(row.Item("MENU_NAME").ToString, False)
                If found.Length > 0 Then found(0).Visible = True
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Exit closes any other open forms and ends the message loop, so closing this window ends
        ' the program rather than only this form.
        Application.Exit()
    End Sub

    Public Sub HideAll()
        ' The array lists every tree that a button can show. A tree left out of it would stay
        ' visible next to the one being shown.
        For Each tree As TreeView In {tree1, Tree2, Tree3, Tree4, tree5, tree6, tree7, Tree8}
            tree.Visible = False
        Next
    End Sub

    Private Sub showTree(ByVal tree As TreeView)
        HideAll()
        tree.Visible = True
        ' Fill stretches the tree over its parent container whatever its designer size, so all the
        ' trees occupy the same area.
        tree.Dock = DockStyle.Fill
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The buttons do not map to the trees by number: Button1 shows Tree4, Button3 shows tree1,
        ' Button4 shows Tree3, and Button2, Button5 and Button6 show the trees with the same
        ' numbers.
        showTree(Tree4)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        showTree(Tree2)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        showTree(tree1)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        showTree(Tree3)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        showTree(tree5)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        showTree(tree6)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ' Both items check on click, so Checked already holds the new state here.
    Private Sub ToolBarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolBarToolStripMenuItem.Click
        Me.ToolStrip.Visible = Me.ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatusBarToolStripMenuItem.Click
        Me.txtID.Visible = Me.StatusBarToolStripMenuItem.Checked
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CascadeToolStripMenuItem.Click
        ' LayoutMdi only moves MDI child forms, so these four items do nothing while no child is
        ' open.
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' The loop walks the array that MdiChildren returns, so closing children inside the loop
        ' does not change the sequence being iterated. With no children open, the loop does
        ' nothing.
        For Each childForm As Form In Me.MdiChildren
            childForm.Close()
        Next
    End Sub
End Class
