''' <summary>Main's own jobs (bars, child windows, help) and the 操作日志 and 关于 screens it opens.</summary>
Public Class MainTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so Database.Ready runs before each
    ''' test here.
    ''' </summary>
    Public Sub New()
        Database.Ready()
    End Sub

    <Fact>
    Public Sub MainTurnsItsToolbarAndStatusBarOffAndOn()
        ' Each menu item is clicked twice. The first pair must hide both the toolbar and the
        ' status bar, and the second pair must show both again, so each click flips its bar.
        Ui.Run(Sub()
                   App.Main.Show()
                   App.Main.ToolBarToolStripMenuItem.PerformClick()
                   App.Main.StatusBarToolStripMenuItem.PerformClick()
                   Assert.False(App.Main.ToolStrip.Visible OrElse App.Main.StatusStrip.Visible)
                   App.Main.ToolBarToolStripMenuItem.PerformClick()
                   App.Main.StatusBarToolStripMenuItem.PerformClick()
                   Assert.True(App.Main.ToolStrip.Visible AndAlso App.Main.StatusStrip.Visible)
               End Sub)
        ' A notice whose icon can't be read says so once and stops flashing.
        Dim icon As String = IO.Path.Combine(Application.StartupPath, "ico", "b91.gif")
        ' Renaming the icon makes it unreadable while keeping the file, so the Finally block can
        ' move the same file back for later tests. If this move throws, the Try is never entered
        ' and nothing is restored.
        IO.File.Move(icon, icon & ".away")
        Try
            Ui.Said(Sub() App.Main.TimerStart("通知"))
            ' The timer's Enabled flag is checked only once at least one message has been
            ' recorded.
            Ui.Until(Function() Ui.Messages.Count > 0)
            Ui.Run(Sub() Assert.False(App.Main.time.Enabled))
        Finally
            ' The icon is put back before Main is closed, so the next test that raises a notice
            ' finds it again.
            IO.File.Move(icon & ".away", icon)
            Ui.Run(Sub() App.Main.Close())
        End Try
    End Sub

    <Fact>
    Public Sub MainCascadesTilesAndClosesItsChildWindows()
        Ui.Run(Sub()
                   App.Main.Show()
                   ' These two items open the child windows read back as a and b, which the later
                   ' Tile, Cascade and Close All clicks act on.
                   App.Main.ToolStripMenuItem3.PerformClick()
                   App.Main.ToolStripMenuItem19.PerformClick()
                   Dim a As Form = App.UserSet, b As Form = App.mySet
                   App.Main.TileVerticalToolStripMenuItem.PerformClick()
                   ' Tiling vertically must leave both windows at the same top and side by side
                   ' without horizontal overlap, in either order. The bounds in the failure
                   ' message show where each one landed.
                   Assert.True(a.Top = b.Top AndAlso (a.Right <= b.Left OrElse b.Right <= a.Left), a.Bounds.ToString & b.Bounds.ToString)
                   App.Main.TileHorizontalToolStripMenuItem.PerformClick()
                   Assert.True(a.Left = b.Left AndAlso (a.Bottom <= b.Top OrElse b.Bottom <= a.Top), a.Bounds.ToString & b.Bounds.ToString)
                   App.Main.CascadeToolStripMenuItem.PerformClick()
                   ' Cascading must offset the windows by the same amount on both axes. For
                   ' example, a at (44,44) and b at (22,22) gives 22 = 22. The left edges must
                   ' differ, so two windows stacked exactly on top of each other fail.
                   Assert.True(a.Left <> b.Left AndAlso a.Left - b.Left = a.Top - b.Top, a.Bounds.ToString & b.Bounds.ToString)
                   App.Main.CloseAllToolStripMenuItem.PerformClick()
                   Assert.Empty(App.Main.MdiChildren)
                   ' Besides the empty MdiChildren list, the backing fields m_UserSet and m_mySet
                   ' are checked, so the closed windows are not reused through App.
                   Assert.True(Gone(App.m_UserSet) AndAlso Gone(App.m_mySet))
                   App.Main.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpOpensBesideMainFromTheToolbarAndTheScreensHelpButtons()
        Dim caught As New List(Of Exception)
        ' Exceptions that escape a Windows Forms event handler go to Application.ThreadException
        ' instead of failing the test. This handler collects them so the final assertion can
        ' report them. It is added and removed on the UI thread.
        Dim keep As Threading.ThreadExceptionEventHandler = Sub(o, e) caught.Add(e.Exception)
        Ui.Run(Sub() AddHandler Application.ThreadException, keep)
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.ToolStripButton1.PerformClick()
                   End Sub)
            Ui.Run(Sub()
                       Dim screen As Drawing.Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
                       Assert.True(App.help.Visible)
                       ' Help takes a strip of its own width on the right of the working area, and
                       ' Main fills the rest. For example, a 1920 by 1040 area with help 400 wide
                       ' gives help at (1520,0,400,1040) and Main at (0,0,1520,1040).
                       Assert.Equal(New Drawing.Rectangle(screen.Width - App.help.Width, 0, App.help.Width, screen.Height), App.help.Bounds)
                       Assert.Equal(New Drawing.Rectangle(0, 0, screen.Width - App.help.Width, screen.Height), App.Main.Bounds)
                       ' Mono's WebBrowser has no engine here and its Document stays Nothing: a topic, 顶部, 底部 and 刷新 have no page to move.
                       App.help.treView.SelectedNode = App.help.treView.Nodes(1).Nodes(0)
                       ' These clicks only need to run without raising. Any exception they cause
                       ' ends up in caught and fails the assertion at the end.
                       App.help.ToolStripButton2.PerformClick()
                       App.help.ToolStripButton3.PerformClick()
                       App.help.ToolStripButton1.PerformClick()
                       App.help.ToolStripButton5.PerformClick()
                       Assert.True(Gone(App.m_help))
                       ' Help is reopened through UserSet's own help button. Its visibility is
                       ' read in a separate Ui.Run call afterwards.
                       App.Main.ToolStripMenuItem3.PerformClick()
                       App.UserSet.btnHelp.PerformClick()
                   End Sub)
            Ui.Run(Sub() Assert.True(App.help.Visible))
        Finally
            Ui.Run(Sub()
                       RemoveHandler Application.ThreadException, keep
                       ' Help is closed only if it is still open, so cleanup works whether or not
                       ' the test got that far.
                       If Not Gone(App.m_help) Then App.help.Close()
                       App.Main.Close()
                   End Sub)
        End Try
        ' The check comes after the handler is removed and the windows are closed, so exceptions
        ' raised while closing are also counted.
        Assert.Empty(caught)
    End Sub

    <Fact>
    Public Sub ViewLogListsTheEntriesTheProgramWrote()
        ' The suffix is 8 hex digits taken from a Guid in "N" format. This makes the entry unique
        ' to this run, so Single at 96 finds exactly one row even when earlier runs left log rows
        ' behind.
        Dim entry As String = "日志查看测试" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Call New sqlset().WriteSqlLog("admin", Date.Now, entry)
        Ui.Run(Sub()
                   App.Main.Show()
                   App.Main.ToolStripMenuItem10.PerformClick()
                   Dim rows As List(Of DataGridViewRow) = App.ViewLog.dtgView.Rows.Cast(Of DataGridViewRow).ToList
                   ' Cell values are trimmed before comparing, so padding stored with the value
                   ' does not matter.
                   Dim row As DataGridViewRow = rows.Single(Function(r) r.Cells("操作内容").Value.ToString.Trim = entry)
                   Assert.Equal("admin", row.Cells("用户名").Value.ToString.Trim)
                   Assert.Equal(Date.Today, CDate(row.Cells("日期时间").Value).Date)
                   ' The label must count every row in b_SqlLog at the time of reading. For
                   ' example, 57 rows give "共有 57 条日志记录。".
                   Assert.Equal("共有 " & Database.Rows("select * from b_SqlLog").Count & " 条日志记录。", App.ViewLog.lblCount.Text)
                   App.Main.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsNameAndVersion()
        Dim shown As String = Nothing
        ' The handler is registered before the menu click that opens About. It records caption,
        ' title and version joined by "|", then answers OK.
        Ui.WhenShown(Of About)(Sub(f)
                                   shown = f.Text & "|" & f.lblTitle.Text & "|" & f.lblVersion.Text
                                   f.btnOK.PerformClick()
                               End Sub)
        Ui.Run(Sub()
                   App.Main.Show()
                   App.Main.AboutToolStripMenuItem.PerformClick()
                   ' App.About is cleared after the dialog was answered, so the form just closed
                   ' is not kept in App.
                   App.About = Nothing
                   App.Main.Close()
               End Sub)
        ' My.Application.Info describes the entry assembly: 客户管理 1.0.0.0 in the program, the runner here.
        Dim info As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo = 客户管理.My.MyProject.Application.Info
        Assert.Equal("关于 " & info.Title & "|" & info.Title & "|网络版 For SQL2005 Ver：" & info.Version.ToString, shown)
    End Sub
End Class
