''' <summary>跟踪提醒 (tsShow and its tray menu), 行高 (hi) and mySet's 提醒设置: today's quotation, call and birthday reminders.</summary>
Public Class ReminderTests
    Implements IDisposable

    ''' <summary>Due today in the test department: quotation 1400000201 (two lines), call 1400000101 and contact 生日甲's birthday.</summary>
    Public Sub New()
        Database.Ready()
        Calls.Ready()
        ' Every row below is timed from midnight today, so the due set is the same whatever day
        ' the tests run.
        Dim today As Date = Date.Today
        ' Each entry is quotation number, reminder moment, reminder status and department. Only
        ' 1400000201 is due: it comes twice to give one quotation two lines, 1400000202 is due
        ' tomorrow, 1400000203 is already 已提醒, and 1400000204 belongs to 回访二部.
        For Each q As Object() In {New Object() {"1400000201", today.AddHours(15.5), "提醒", "回访测试部"}, New Object() {"1400000201", today.AddHours(15.5), "提醒", "回访测试部"},
                                   New Object() {"1400000202", today.AddDays(1), "提醒", "回访测试部"}, New Object() {"1400000203", today, "已提醒", "回访测试部"},
                                   New Object() {"1500000204", today, "提醒", "回访二部"}}
            ' Parameters are filled in order: @p0 company, @p1 number, @p2 today as 日期, @p3
            ' department into 发货单位, @p4 status into 提醒状况, @p5 moment into 提醒日期.
            Database.Exec("insert into b_bj (客户类别,客户编号,收货单位,单号,日期,编号,品名规格,单位,数量,单价,金额,成本单价,发货单位,报价人,提醒状况,提醒日期,成交指数) " &
                          "values ('公司客户',@p0,'回访测试公司',@p1,@p2,'C001','打印机','台',2,100,200,80,@p3,'张回访',@p4,@p5,80)", Calls.Company, q(0), today, q(3), q(2), q(1))
        Next
        ' The last argument is the reminder moment and the ninth its status. This call is the only
        ' one expected in the list: today at 09:00 with 提醒 in the test department.
        Calls.Add("1400000101", "2001-03-05 10:00", "销售跟踪回访", "公司类型", Calls.Company, "回访测试公司", "回访测试部", "张回访", "提醒", "约好今天回电", today.AddHours(9).ToString("yyyy-MM-dd HH:mm"))
        ' Due tomorrow with a date only, so today's list leaves it out.
        Calls.Add("1400000102", "2001-03-05 10:00", "销售跟踪回访", "公司类型", Calls.Company, "回访测试公司", "回访测试部", "张回访", "提醒", "明天", today.AddDays(1).ToString("yyyy-MM-dd"))
        ' Dated today but marked 不提醒, so the list must leave it out.
        Calls.Add("1400000103", "2001-03-05 10:00", "销售跟踪回访", "公司类型", Calls.Company, "回访测试公司", "回访测试部", "张回访", "不提醒", "不提醒", today.ToString("yyyy-MM-dd"))
        ' Due today with 提醒, but in another department.
        Calls.Add("1500000104", "2001-03-05 10:00", "销售跟踪回访", "公司类型", Calls.Company, "回访测试公司", "回访二部", "钱回访", "提醒", "别的部门", today.ToString("yyyy-MM-dd"))
        ' The birthday carries a time of day, yet it is still expected in today's list, since
        ' birthdays match on the date.
        Database.Exec("insert into b_LinkMan (LinkManNo,LinkMan,ZhiWu,Bm,Birthday,Remind,ParentNo) values ('L14003','生日甲','经理','采购部',@p0,'提醒',@p1)", today.AddHours(9), Calls.Company)
        ' Same birthday as 生日甲 but with Remind set to 忽略, so it never shows.
        Database.Exec("insert into b_LinkMan (LinkManNo,LinkMan,ZhiWu,Bm,Birthday,Remind,ParentNo) values ('L14004','生日乙','经理','采购部',@p0,'忽略',@p1)", today.AddHours(9), Calls.Company)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub()
                   ' Only when the reminder window still exists; it is quit through its own menu
                   ' so the tray icon goes with it.
                   If Not Gone(App.m_tsShow) Then
                       ' If Main is already gone, it is shown again first so the quit runs with a
                       ' main window present.
                       If Gone(App.m_Main) Then App.Main.Show()
                       App.tsShow.退出ToolStripMenuItem.PerformClick()
                   End If
                   ' ToArray takes a snapshot because closing a form changes Application.OpenForms
                   ' while it is being enumerated.
                   For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) TypeOf o Is bj OrElse TypeOf o Is telnote OrElse TypeOf o Is mySet).ToArray()
                       f.Close()
                   Next
                   App.Main.Close()
               End Sub)
        ' Runs after the UI work, once every form using the test rows is closed.
        Calls.CleanUp()
    End Sub

    ''' <summary>Type and number of each reminder row, in the grid's order.</summary>
    Private Function Listed() As String
        ' Cells 0 and 1 hold the type and the number; an empty grid gives "".
        Return String.Join(", ", App.tsShow.dtgView.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString & " " & r.Cells(1).Value.ToString))
    End Function

    <Fact>
    Public Sub TodaysRemindersOpenFromTheMenu()
        Ui.Run(Sub()
                   App.Main.Show()
                   ' The menu both creates the reminder window and fills it, so the asserts below
                   ' need no refresh.
                   App.Main.跟踪提醒JToolStripMenuItem.PerformClick()
                   Assert.True(App.tsShow.Visible)
                   Assert.Same(App.Main, App.tsShow.MdiParent)
                   ' Expected order: quotations, then calls, then birthdays. A birthday row has 无
                   ' in place of a number, and the two lines of 1400000201 make a single row.
                   Assert.Equal("报价跟踪 1400000201, 电话跟踪 1400000101, 生日提醒 无", Listed())
                   ' The count is taken from the grid's rows, three here, and the heading uses the
                   ' long date format of Date.Now.
                   Assert.Equal("当前日期［" & Date.Now.ToString("D") & "］要提醒的记录：3条。", App.tsShow.lb1.Text)
                   Dim tel As DataGridViewRow = App.tsShow.dtgView.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(1).Value.ToString = "1400000101")
                   Assert.Contains("客户名称：回访测试公司" & vbCr, tel.Cells(2).Value.ToString)
                   ' Range(3, 5) reads cells 3 to 7: department, person, reminder moment, status
                   ' and the last text column.
                   Assert.Equal("回访测试部|张回访|" & Date.Today.AddHours(9).ToString & "|提醒|回电", String.Join("|", Enumerable.Range(3, 5).Select(Function(i) tel.Cells(i).Value.ToString)))
                   ' Main still closes with the reminder window open.
                   Dim main As Main = App.Main
                   ' Closing Main must not be blocked by its open reminder child; IsDisposed
                   ' confirms the close went through.
                   main.Close()
                   Assert.True(main.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub AReminderBalloonsInItsMinuteAndTheTrayIconKeepsTheHistory()
        ' The new call is stamped to the minute. Waiting past the 55th second keeps the stamp and
        ' the forced tick in the same minute.
        If Date.Now.Second >= 55 Then Threading.Thread.Sleep(6000)
        ' Added after the constructor, so only the tick, and not the window's first load, can
        ' bring it in.
        Calls.Add("1400000105", "2001-03-05 10:00", "销售跟踪回访", "公司类型", Calls.Company, "回访测试公司", "回访测试部", "张回访", "提醒", "现在回电", Date.Now.ToString("yyyy-MM-dd HH:mm"))
        Ui.Run(Sub()
                   App.Main.Show()
                   App.Main.跟踪提醒JToolStripMenuItem.PerformClick()
                   ' After the tick the row must be in the grid and a balloon text must be set.
                   Raise(App.tsShow.Timer, GetType(Timer), "OnTick")
                   Assert.Contains("电话跟踪 1400000105", Listed())
                   Assert.NotEqual("", App.tsShow.NotifyIcon.BalloonTipText)
                   ' A double-click on the tray icon opens the history in a telnote child; Single
                   ' fails if none or several open.
                   Raise(App.tsShow.NotifyIcon, GetType(NotifyIcon), "OnDoubleClick")
                   Dim history As String = App.Main.MdiChildren.OfType(Of telnote).Single().rich.Text
                   ' Each entry is framed by vbCr and ends with a line of equals signs after its
                   ' 提醒。 sentence.
                   Assert.Contains(vbCr & "有电话跟踪要处理，序列号为：1400000105" & vbCr, history)
                   Assert.Contains("提醒。" & vbCr & "=============================", history)
               End Sub)
    End Sub

    <Fact>
    Public Sub ARowIsDueWhenItsZeroPaddedDateIsTheDayAsked()
        ' Both ends of the asked day are due: 00:00 and 23:59 on it.
        Calls.Add("1400000111", "2001-03-05 10:00", "销售跟踪回访", "公司类型", Calls.Company, "回访测试公司", "回访测试部", "张回访", "提醒", "零点", "2001-03-05 00:00")
        Calls.Add("1400000112", "2001-03-05 10:00", "销售跟踪回访", "公司类型", Calls.Company, "回访测试公司", "回访测试部", "张回访", "提醒", "午夜前", "2001-03-05 23:59")
        ' These dates swap month and day, move the day to 15, or change the year. None may match
        ' the asked day by a loose text comparison.
        For Each other As String In {"2001-03-15", "2001-05-03", "2000-03-05"}
            ' Each number is "14" plus the date without dashes, e.g. "2001-03-15" gives
            ' 1420010315.
            Calls.Add("14" & other.Replace("-", ""), "2001-03-05 10:00", "销售跟踪回访", "公司类型", Calls.Company, "回访测试公司", "回访测试部", "张回访", "提醒", "别的日子", other)
        Next
        ' Only 1400000211 falls on the asked day; the other two have the swapped dates.
        For Each q As String() In {New String() {"1400000211", "2001-03-05 08:00"}, New String() {"1400000212", "2001-03-15 08:00"}, New String() {"1400000213", "2001-05-03 08:00"}}
            ' q(1) is parsed with CDate so 提醒日期 receives a date value, not text.
            Database.Exec("insert into b_bj (客户类别,客户编号,收货单位,单号,日期,成交指数,发货单位,报价人,提醒状况,提醒日期) values ('公司客户',@p0,'回访测试公司',@p1,'2001-03-01',50,'回访测试部','张回访','提醒',@p2)", Calls.Company, q(0), CDate(q(1)))
        Next
        ' Birthdays match month and day whatever the year: 生日丁 and 生日己 are due, while 生日戊, with
        ' month and day swapped, is not.
        Database.Exec("insert into b_LinkMan (LinkManNo,LinkMan,Birthday,Remind,ParentNo) values ('L14011','生日丁','2001-03-05','提醒',@p0)", Calls.Company)
        Database.Exec("insert into b_LinkMan (LinkManNo,LinkMan,Birthday,Remind,ParentNo) values ('L14012','生日戊','2001-05-03','提醒',@p0)", Calls.Company)
        Database.Exec("insert into b_LinkMan (LinkManNo,LinkMan,Birthday,Remind,ParentNo) values ('L14013','生日己','1980-03-05','提醒',@p0)", Calls.Company)
        ' 生日甲, born today, is set aside: on a 5 March it would be due too.
        Database.Exec("update b_LinkMan set Remind='忽略' where LinkManNo='L14003'")
        Ui.Run(Sub()
                   ' A tsShow that is never shown, whose loaders are called directly with a chosen
                   ' moment so the date need not be today.
                   Dim reminders As New tsShow, table As DataTable = New sqlset().myNewDataset()
                   Try
                       ' All three loaders add to the same table, in this order: one quotation,
                       ' then two calls, then two birthdays.
                       reminders.myGetBjTs(table, "回访测试部", "", New Date(2001, 3, 5, 16, 0, 0))
                       reminders.myGetTelTs(table, "回访测试部", "", New Date(2001, 3, 5, 16, 0, 0))
                       reminders.myGetBirthdayTs(table, "回访测试部", "", New Date(2001, 3, 5, 16, 0, 0))
                   Finally
                       ' Disposed in Finally so a failing loader leaves no undisposed form.
                       reminders.Dispose()
                   End Try
                   ' Ordinal order sorts by code point, putting 报 before 生 before 电, which fixes
                   ' this expected sequence.
                   Assert.Equal("报价跟踪 1400000211, 生日提醒 无, 生日提醒 无, 电话跟踪 1400000111, 电话跟踪 1400000112",
                                String.Join(", ", table.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & " " & r(1).ToString).OrderBy(Function(s) s, StringComparer.Ordinal)))
                   ' Rows 3 and 4 are the birthday rows because of the order of the three loader
                   ' calls; they hold the detail text.
                   Assert.Contains("姓名：生日丁", table.Rows(3)(2).ToString)
                   Assert.Contains("姓名：生日己", table.Rows(4)(2).ToString)
               End Sub)
    End Sub

    <Fact>
    Public Sub AReminderOpensItsQuotationReadOnlyOrItsCallNote()
        Ui.Run(Sub()
                   App.Main.Show()
                   App.Main.跟踪提醒JToolStripMenuItem.PerformClick()
                   ' With nothing selected, the view button must refuse and do nothing else.
                   App.tsShow.dtgView.ClearSelection()
               End Sub)
        Assert.Equal("没有选择要查看的记录......", Ui.Said(Sub() App.tsShow.ToolStripButton1.PerformClick()))
        Ui.Run(Sub()
                   Calls.Pick(App.tsShow.dtgView, "1400000201")
                   App.tsShow.ToolStripButton1.PerformClick()
                   Dim quote As bj = App.Main.MdiChildren.OfType(Of bj).Single()
                   ' The quotation opens with its number, customer and both of its lines; Count
                   ' skips the grid's new-row placeholder.
                   Assert.Equal("1400000201|回访测试公司|2", String.Join("|", quote.txtNO.Text, quote.txtCustName.Text, quote.dtgView.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)))
                   ' Opened from a reminder, the quotation's editing buttons are all disabled.
                   Assert.False(quote.ToolStripButton4.Enabled Or quote.ToolStripButton3.Enabled Or quote.ToolStripButton1.Enabled)
                   Calls.Pick(App.tsShow.dtgView, "1400000101")
                   App.tsShow.ToolStripButton1.PerformClick()
                   Dim note As telnote = App.Main.MdiChildren.OfType(Of telnote).Single()
                   ' The call note starts with its call type and ends with the stored note after a
                   ' blank line.
                   Assert.StartsWith("电话类型：销售跟踪回访", note.rich.Text)
                   Assert.EndsWith(vbCr & vbCr & "约好今天回电", note.rich.Text)
                   ' Closed so that the birthday's telnote is the only one open when Single is
                   ' checked.
                   note.Close()
                   Calls.Pick(App.tsShow.dtgView, "生日提醒")
                   App.tsShow.ToolStripButton1.PerformClick()
                   Assert.Contains("姓名：生日甲", App.Main.MdiChildren.OfType(Of telnote).Single().rich.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub MarkingRemindersDoneUpdatesCallsAndQuotationsButNotBirthdays()
        Ui.Run(Sub()
                   App.Main.Show()
                   App.Main.跟踪提醒JToolStripMenuItem.PerformClick()
                   App.tsShow.dtgView.ClearSelection()
               End Sub)
        ' With nothing selected, the mark-done button must refuse.
        Assert.Equal("没有选择要转换的记录......", Ui.Said(Sub() App.tsShow.ToolStripButton2.PerformClick()))
        Ui.Run(Sub()
                   For Each r As DataGridViewRow In App.tsShow.dtgView.Rows
                       ' Selects the quotation and the call and leaves the birthday out.
                       r.Selected = r.Cells(0).Value.ToString <> "生日提醒"
                   Next
               End Sub)
        ' The first confirmation is answered No; Finally restores Yes so later clicks and tests
        ' are answered Yes.
        Ui.Reply = DialogResult.No
        Try
            ' The count in the question is the number of selected rows: two.
            Assert.Equal("确定要把当前选择的：2条记录转换为已提醒吗？", Ui.Said(Sub() App.tsShow.ToolStripButton2.PerformClick()))
        Finally
            Ui.Reply = DialogResult.Yes
        End Try
        ' After the No answer the call must still be 提醒.
        Assert.Equal("提醒", Calls.Stored("1400000101", "NextYesOrNo"))
        Ui.Said(Sub() App.tsShow.ToolStripButton2.PerformClick())
        Assert.Equal("已提醒", Calls.Stored("1400000101", "NextYesOrNo"))
        ' Both lines of quotation 1400000201 change, not only one of them.
        Assert.Equal("已提醒 已提醒", String.Join(" ", Database.Rows("select 提醒状况 from b_bj where 单号='1400000201'").Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim)))
        Assert.Contains("电话跟踪单：1400000101转换为已提醒。", Calls.Logs())
        Assert.Contains("报价单：1400000201转换为已提醒。", Calls.Logs())
        Ui.Run(Sub()
                   ' Only the birthday is left, and the heading's count drops to 1.
                   Assert.Equal("生日提醒 无", Listed())
                   Assert.EndsWith("要提醒的记录：1条。", App.tsShow.lb1.Text)
                   App.tsShow.dtgView.Rows(0).Selected = True
               End Sub)
        ' A birthday can be marked done too, and it leaves the grid.
        Ui.Said(Sub() App.tsShow.ToolStripButton2.PerformClick())
        Ui.Run(Sub()
                   Assert.Equal("", Listed())
                   ' A refresh brings the birthday back, since marking it done is not stored.
                   App.tsShow.ToolStripButton7.PerformClick()
                   Assert.Equal("生日提醒 无", Listed())
               End Sub)
    End Sub

    <Fact>
    Public Sub RowHeightIsSetInHi()
        Dim opened As Integer
        ' The handler runs when hi is shown. It records the slider's starting value, unchecks chk,
        ' picks 40 and closes the form.
        Ui.WhenShown(Of hi)(Sub(f)
                                opened = f.TrackBar1.Value
                                f.chk.Checked = False
                                f.TrackBar1.Value = 40
                                f.Close()
                            End Sub)
        Ui.Run(Sub()
                   App.Main.Show()
                   App.Main.跟踪提醒JToolStripMenuItem.PerformClick()
                   App.tsShow.ToolStripButton3.PerformClick()
                   ' hi opens at 90.
                   Assert.Equal(90, opened)
                   ' Closing hi with 40 applies that height to every row.
                   Assert.True(App.tsShow.dtgView.Rows.Cast(Of DataGridViewRow).All(Function(r) r.Height = 40))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheTrayMenuShowsRefreshesSetsAndQuitsTheReminderWindow()
        Dim pages As String = Nothing
        Ui.WhenShown(Of mySet)(Sub(f)
                                   pages = String.Join(",", f.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
                                   f.Close()
                               End Sub)
        Ui.Run(Sub()
                   App.Main.Show()
                   App.Main.跟踪提醒JToolStripMenuItem.PerformClick()
                   Dim reminders As tsShow = App.tsShow
                   ' This button hides the window but keeps it alive.
                   reminders.ToolStripButton6.PerformClick()
                   Assert.False(reminders.Visible)
                   reminders.打开跟踪提醒主窗口ToolStripMenuItem.PerformClick()
                   Assert.True(reminders.Visible)
                   reminders.Close()
                   ' Closing the form only hides it: it is neither visible nor disposed, and the
                   ' tray icon stays visible.
                   Assert.False(reminders.Visible Or reminders.IsDisposed)
                   Assert.True(reminders.NotifyIcon.Visible)
                   ' Marked done straight in the database, so only a reload can drop it from the
                   ' grid.
                   Database.Exec("update b_tel set NextYesOrNo='已提醒' where no='1400000101'")
                   reminders.ToolStripMenuItem2.PerformClick()
                   ' The tray refresh reloads from the database: the call is gone, the quotation
                   ' and birthday remain.
                   Assert.Equal("报价跟踪 1400000201, 生日提醒 无", Listed())
                   ' Opens mySet; the WhenShown handler records its tab titles and closes it.
                   reminders.ToolStripMenuItem3.PerformClick()
                   Dim iconGone As Boolean = False
                   AddHandler reminders.NotifyIcon.Disposed, Sub() iconGone = True
                   reminders.退出ToolStripMenuItem.PerformClick()
                   ' Quitting disposes the form and its tray icon; the Disposed handler shows the
                   ' icon went.
                   Assert.True(reminders.IsDisposed And iconGone)
               End Sub)
        ' Checked after the run: the settings opened from the tray show the single page 提醒跟踪设置.
        Assert.Equal("提醒跟踪设置", pages)
    End Sub

    <Fact>
    Public Sub RemindersOpenAfterLoginOnlyWithTheOptionAndTheRight()
        Ui.Run(Sub()
                   App.Main.Show()
                   App.Main.ToolStripMenuItem19.PerformClick()
                   ' The option that opens reminders at login lives on TabPage2 and starts
                   ' unchecked for admin.
                   App.mySet.TabControl1.SelectedTab = App.mySet.TabPage2
                   Assert.False(App.mySet.chkStart.Checked)
                   App.mySet.chkStart.Checked = True
               End Sub)
        Assert.Equal("保存完成......", Ui.Said(Sub() App.mySet.btnSave1.PerformClick()))
        Ui.Run(Sub() App.Main.Close())
        ' Main is closed and a fresh login must open the reminder window by itself.
        LogIn()
        Ui.Run(Sub()
                   Assert.True(App.tsShow.Visible)
                   Assert.Same(App.Main, App.tsShow.MdiParent)
                   Assert.Equal("报价跟踪 1400000201, 电话跟踪 1400000101, 生日提醒 无", Listed())
                   App.tsShow.退出ToolStripMenuItem.PerformClick()
                   App.Main.ToolStripMenuItem19.PerformClick()
                   App.mySet.TabControl1.SelectedTab = App.mySet.TabPage2
                   ' The saved choice survived the new login.
                   Assert.True(App.mySet.chkStart.Checked)
                   App.mySet.chkStart.Checked = False
               End Sub)
        Ui.Said(Sub() App.mySet.btnSave1.PerformClick())
        Ui.Run(Sub() App.Main.Close())
        LogIn()
        Ui.Run(Sub()
                   ' With the option off, logging in opens no reminder window.
                   Assert.True(Gone(App.m_tsShow))
                   App.Main.Close()
               End Sub)
        ' Turning the option off stores 否 for admin rather than deleting the row.
        Assert.Equal("否", Database.Rows("select YesOrNo from b_set where UserName='admin' and SystemStr='TsShow'")(0)(0).ToString.Trim)
        ' tel14 has the option on but no stored right to run reminders.
        Database.Exec("insert into b_set (UserNo,UserName,SystemStr,YesOrNo,BZstr) values ('','tel14','TsShow','是','')")
        SystemLoginName = "tel14"
        Ui.Run(Sub()
                   App.Main.Show()
                   ' Showing Main refuses the automatic start with a status message and opens no
                   ' window.
                   Assert.Equal("您没有运行［跟踪提醒］的权限......", App.Main.StatMessage.Text)
                   Assert.True(Gone(App.m_tsShow))
                   App.Main.StatMessage.Text = ""
                   App.Main.跟踪提醒JToolStripMenuItem.PerformClick()
                   ' The menu is refused the same way.
                   Assert.Equal("您没有运行［跟踪提醒］的权限......", App.Main.StatMessage.Text)
                   Assert.True(Gone(App.m_tsShow))
               End Sub)
    End Sub

    ''' <summary>Logs in as admin in the test department, as the login screen is used.</summary>
    Private Sub LogIn()
        Ui.Run(Sub()
                   ' Goes through the login form as a user would: department chosen, focus passing
                   ' from the department box to the password box, and an empty password.
                   App.login.Show()
                   App.login.cmbBM.SelectedIndex = App.login.cmbBM.FindString("回访测试部")
                   App.login.cmbBM.Focus()
                   App.login.txtID.Focus()
                   App.login.txtID.Text = ""
                   App.login.btnLogin.PerformClick()
               End Sub)
        ' A separate run checks that login ended with Main shown.
        Ui.Run(Sub() Assert.True(App.Main.Visible))
    End Sub

    ''' <summary>Raises a framework event the test can't cause otherwise: the 30-second tick, a double-click on the tray icon.</summary>
    Private Sub Raise(ByVal source As Object, ByVal type As Type, ByVal method As String)
        ' GetMethod with NonPublic does not find a base class's private methods through a derived
        ' type, so the caller passes the type that declares the method.
        type.GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(source, {EventArgs.Empty})
    End Sub
End Class
