''' <summary>Phone-call records: 新电话记录 (TelUse), 电话记录管理 (telmang) and the call slip's print.</summary>
Public Class CallTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. Calls.Ready
    ''' writes its rows through Database.Exec, so Database.Ready is called first.
    ''' </summary>
    Public Sub New()
        Database.Ready()
        Calls.Ready()
    End Sub

    ''' <summary>
    ''' Runs after each test, including a failed one. It puts the login and department back and
    ''' deletes what the fixture and the test added.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Calls.CleanUp()
    End Sub

    <Fact>
    Public Sub ACallIsRecordedForACompanyContactFromTheMenu()
        ' Holds the number the new form proposes, read inside the first block, so the assertions
        ' can query b_tel with it after the save.
        Dim no As String = Nothing
        Ui.Run(Sub()
                   App.Main.Show()
                   App.Main.新电话记录tToolStripMenuItem.PerformClick()
                   no = App.TelUse.mskNo.Text
                   ' The company number is typed and focus then moves on to the note, as a user
                   ' tabbing would. The next block expects the company's name and contacts to be
                   ' filled in by then.
                   App.TelUse.txtltdno.Focus()
                   App.TelUse.txtltdno.Text = Calls.Company
                   App.TelUse.rihNote.Focus()
               End Sub)
        ' The Finally closes both forms even when an assertion fails, so the next test starts with
        ' none open.
        Try
            Ui.Run(Sub()
                       Dim f As TelUse = App.TelUse
                       Assert.Equal("回访测试公司", f.txtltdName.Text)
                       ' 李联系 is L14002 from Calls.Ready, whose department is 采购部. That is the
                       ' department the form must copy into txtlinkmanBM.
                       f.cmbLinkMan.SelectedIndex = f.cmbLinkMan.FindString("李联系")
                       Assert.Equal("采购部", f.txtlinkmanBM.Text)
                       f.cmbTelLui.SelectedIndex = f.cmbTelLui.FindString("服务跟踪回访")
                       f.cmbywName.SelectedIndex = f.cmbywName.FindString("张回访")
                       f.chkNext.Checked = True
                       f.dtp2.Value = Date.Today.AddDays(1)
                       f.hh.Value = 9
                       f.ss.Value = 5
                       f.cmbNextStr.Text = "再报价"
                       f.rihNote.Text = "客户要求下周再报价"
                   End Sub)
            ' Saved on a client that writes dates day first, unlike the server.
            Assert.Equal("保存完成......", Ui.Said(Sub()
                                                 ' The culture is swapped only around the click and
                                                 ' restored in the Finally, so the checks below and
                                                 ' later tests run in the thread's own culture.
                                                 Dim own As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                                                 Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
                                                 Try
                                                     App.TelUse.btnSave.PerformClick()
                                                 Finally
                                                     Threading.Thread.CurrentThread.CurrentCulture = own
                                                 End Try
                                             End Sub))
            ' Only the date part is compared, so the time of day at which the save ran does not
            ' matter.
            Assert.Equal(Date.Today, CDate(Database.Rows("select date from b_tel where no=@p0", no)(0)(0)).Date)
            ' With SystemBMNO set to "14" and no earlier call in the department, the first number
            ' proposed is 14 followed by 00000000. The department-numbering test below expects
            ' 1400000042 once 1400000041 exists.
            Assert.Equal("1400000000", no)
            ' Calls.Stored trims each column and joins them with |. 公司类型 marks a company customer.
            ' 回访测试部 and 张回访 are the department and salesperson that Calls.Ready set up.
            Assert.Equal("服务跟踪回访|公司类型|TEL14001|回访测试公司|李联系|采购部|回访测试部|张回访|提醒|再报价|客户要求下周再报价",
                         Calls.Stored(no, "TelLui", "CustLui", "CustNo", "CustName", "CustLinkMan", "CustLinkBM", "yewuBM", "yewuName", "NextYesOrNo", "TelStr", "TelNote"))
            ' Expected: tomorrow's date at 09:05, made from the date and the two values entered
            ' before saving.
            Assert.Equal(Date.Today.AddDays(1).AddHours(9).AddMinutes(5), CDate(Database.Rows("select NextTelTime from b_tel where no=@p0", no)(0)(0)))
        Finally
            Ui.Run(Sub()
                       App.TelUse.Close()
                       App.Main.Close()
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub TelUseLooksACompanyUpAgainByItsName()
        ' Focus goes from the number through txtltdName before reaching the note. After that, the
        ' contact list must still hold exactly the company's two contacts, L14001 and L14002.
        Ui.Run(Sub()
                   App.TelUse.Show()
                   App.TelUse.txtltdno.Focus()
                   App.TelUse.txtltdno.Text = Calls.Company
                   App.TelUse.txtltdName.Focus()
               End Sub)
        Try
            Ui.Run(Sub() App.TelUse.rihNote.Focus())
            Ui.Run(Sub() Assert.Equal(2, App.TelUse.cmbLinkMan.Items.Count))
        Finally
            Ui.Run(Sub() App.TelUse.Close())
        End Try
    End Sub

    ''' <summary>Opens TelUse, enters the test company's number and moves on to the note, as a user does.</summary>
    Private Shared Sub LookUpTheCompany()
        ' Used by the two tests below. It leaves TelUse open with the company filled in; each
        ' caller closes the form in its own Finally.
        Ui.Run(Sub()
                   App.TelUse.Show()
                   App.TelUse.txtltdno.Focus()
                   App.TelUse.txtltdno.Text = Calls.Company
                   App.TelUse.rihNote.Focus()
               End Sub)
    End Sub

    <Fact>
    Public Sub TelUsePicksTheFirstContactAfterALookup()
        LookUpTheCompany()
        Try
            Ui.Run(Sub()
                       App.TelUse.cmbLinkMan.SelectedIndex = 0
                       ' Index 0 must be 王联系 (L14001), whose department in Calls.Ready is 财务部.
                       ' Trim drops any trailing blanks around the name.
                       Assert.Equal("王联系|财务部", App.TelUse.cmbLinkMan.Text.Trim & "|" & App.TelUse.txtlinkmanBM.Text)
                   End Sub)
        Finally
            Ui.Run(Sub() App.TelUse.Close())
        End Try
    End Sub

    <Fact>
    Public Sub TelUseFillsTheDepartmentOfTheCompanysOwnContact()
        ' Another company's 王联系, in another department, comes first in the table.
        Database.Exec("update b_LinkMan set ParentNo='TEL14009',Bm='销售部' where LinkManNo='L14001'")
        ' L14009 has the same name as the moved L14001 but sits in 财务部 under the test company. A
        ' lookup by name alone would find L14001's 销售部 first, so 财务部 proves the lookup is limited
        ' to the company.
        Database.Exec("insert into b_LinkMan (LinkManNo,LinkMan,ZhiWu,Bm,ParentNo) values ('L14009','王联系','经理','财务部',@p0)", Calls.Company)
        LookUpTheCompany()
        Try
            Ui.Run(Sub()
                       App.TelUse.cmbLinkMan.SelectedIndex = App.TelUse.cmbLinkMan.FindString("王联系")
                       Assert.Equal("财务部", App.TelUse.txtlinkmanBM.Text)
                   End Sub)
        Finally
            Ui.Run(Sub() App.TelUse.Close())
            ' L14001 now belongs to TEL14009, so CleanUp's delete by ParentNo=Company would miss
            ' it. It is removed here. L14009 is still left to CleanUp.
            Database.Exec("delete from b_LinkMan where ParentNo='TEL14009'")
        End Try
    End Sub

    <Fact>
    Public Sub TelUseNumbersPerDepartmentChecksItsFieldsAndAsksBeforeReplacing()
        ' An existing call numbered 1400000041 in the test department, so the next number proposed
        ' must be 1400000042.
        Calls.Add("1400000041", "2001-03-05 10:00", "销售跟踪回访", "个人类型", "P14001", "回访个人", "回访测试部", "张回访", "不提醒", "旧记录")
        ' An individual customer P14001 for the second tab. CleanUp removes it by LinkManNo.
        Database.Exec("insert into b_Individual (bmName,ywName,LinkManNo,LinkManName) values ('回访测试部','张回访','P14001','回访个人')")
        Dim said As String
        Ui.Run(Sub()
                   App.telmang.Show()
                   App.telmang.ToolStripButton3.PerformClick()
                   Dim f As TelUse = App.TelUse
                   Assert.Equal("1400000042", f.mskNo.Text)
                   ' Page2 is where the individual is entered. Typing P14001 and leaving the field
                   ' must fill txtinfName with 回访个人.
                   f.TabCust.SelectedTab = f.Page2
                   f.txtinfNo.Focus()
                   f.txtinfNo.Text = "P14001"
                   f.rihNote.Focus()
               End Sub)
        Try
            Ui.Run(Sub()
                       Dim f As TelUse = App.TelUse
                       Assert.Equal("回访个人", f.txtinfName.Text)
                       f.cmbTelLui.SelectedIndex = f.cmbTelLui.FindString("客户报修来电")
                       f.cmbywName.SelectedIndex = f.cmbywName.FindString("张回访")
                       f.chkNext.Checked = True
                       ' Each refused save puts its message on the control at fault through
                       ' ErrPro. The fields are corrected one at a time so that each message is
                       ' checked on its own.
                       f.btnSave.PerformClick()
                       Assert.Equal("请输入提醒关键词......", f.ErrPro.GetError(f.cmbNextStr))
                       f.chkNext.Checked = False
                       f.rihNote.Text = ""
                       f.btnSave.PerformClick()
                       Assert.Equal("请输入电话内容......", f.ErrPro.GetError(f.rihNote))
                       f.rihNote.Text = "报修打印机"
                       ' Switching to the existing number 1400000041 makes the next save ask
                       ' whether to replace it.
                       f.mskNo.Text = "1400000041"
                   End Sub)
            Ui.Reply = DialogResult.No
            said = Ui.Said(Sub() App.TelUse.btnSave.PerformClick())
            Ui.Reply = DialogResult.Yes
            Assert.StartsWith("此电话记录的序列号：1400000041已存在，要替换它吗？", said)
            ' Declining left the old record untouched: its note is still 旧记录.
            Assert.Equal("旧记录", Calls.Stored("1400000041", "TelNote"))
            ' Expected: the same question again, then 替换完成......, separated by a line feed.
            Assert.Equal(said & vbLf & "替换完成......", Ui.Said(Sub() App.TelUse.btnSave.PerformClick()))
            ' CustLinkMan is now empty where Calls.Add had stored 李联系. The replacement therefore
            ' overwrote the row's columns rather than only the note.
            Assert.Equal("客户报修来电|个人类型|P14001|回访个人||不提醒|报修打印机", Calls.Stored("1400000041", "TelLui", "CustLui", "CustNo", "CustName", "CustLinkMan", "NextYesOrNo", "TelNote"))
            ' Replacing keeps a single row for the number; it does not add a second one.
            Assert.Equal(1, Database.Rows("select no from b_tel where no='1400000041'").Count)
            ' Index 12 is the grid's 13th column, which must show the new note once the
            ' replacement is done.
            Ui.Run(Sub() Assert.Contains("报修打印机", Calls.Grid(App.telmang.dtgView, 12)))
        Finally
            ' Put back to Yes even when an assertion failed, so later tests do not start with No.
            Ui.Reply = DialogResult.Yes
            Ui.Run(Sub()
                       App.TelUse.Close()
                       App.telmang.Close()
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub ACallSlipIsPreviewedAndPrinted()
        Calls.Add("1400000051", "2001-03-05 10:00", "销售跟踪回访", "公司类型", Calls.Company, "回访测试公司", "回访测试部", "张回访", "不提醒", "打印这张")
        ' The expected ltdName in the header comes from b_myltdinf. With no row there, an empty
        ' value is expected (see the check below).
        Dim shown As String = Nothing, ltd As DataRowCollection = Database.Rows("select ltdName from b_myltdinf")
        ' The current console writer is kept so it can be restored after the print, both below and
        ' in the Finally.
        Dim printed As New IO.StringWriter, console As IO.TextWriter = System.Console.Out
        ' When the preview form appears, the handler stores its report as text in shown and closes
        ' the form, so the test goes on without a user.
        Ui.WhenShown(Of logPrint)(Sub(f)
                                      shown = DirectCast(f.rptView.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).RenderText()
                                      f.Close()
                                  End Sub)
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.新电话记录tToolStripMenuItem.PerformClick()
                       App.TelUse.mskNo.Text = "1400000051"
                       App.TelUse.btnPrintView.PerformClick()
                       App.Main.电话记录管理SToolStripMenuItem.PerformClick()
                       App.telmang.txtCustName.Text = "回访测试公司"
                       App.telmang.ToolStripButton2.PerformClick()
                       ' Redirected just before the print, so printed holds only what the print
                       ' writes to the console.
                       System.Console.SetOut(printed)
                       App.telmang.打印PToolStripMenuItem.PerformClick()
                   End Sub)
            System.Console.SetOut(console)
            For Each text As String In {shown, printed.ToString}
                ' The preview and the print must both carry the rptTel.rpt header with the company
                ' name, and the call's note followed by its number, tab-separated.
                Assert.Contains("[rptTel.rpt]" & Environment.NewLine & "ltdName: " & If(ltd.Count > 0, ltd(0)(0).ToString.Trim, ""), text)
                Assert.Contains(vbTab & "打印这张" & vbTab & "1400000051", text)
            Next
            ' Logs frames every line with line feeds, so each of these two checks matches a whole
            ' log line. It cannot match a longer line that merely contains the text.
            Assert.Contains(vbLf & "电话记录单据：1400000051 打印、查看" & vbLf, Calls.Logs())
            Assert.Contains(vbLf & "电话记录单据：1400000051 打印" & vbLf, Calls.Logs())
            ' 1400000059 was never added, so previewing it must be refused.
            Ui.Run(Sub() App.TelUse.mskNo.Text = "1400000059")
            Assert.Equal("系统在数据库中没有找到当前的单据，请先保存，再打印......", Ui.Said(Sub() App.TelUse.btnPrintView.PerformClick()))
        Finally
            System.Console.SetOut(console)
            Ui.Run(Sub()
                       App.TelUse.Close()
                       App.telmang.Close()
                       App.Main.Close()
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub TelmangFindsCallsByDateCustomerTypeDepartmentAndSalesperson()
        ' Three calls: 061 at 23:59 on 5 March, 062 on 15 March, and 063 on 5 March in 回访二部 under
        ' another salesperson. The number prefixes differ: 14 for 061 and 062, 15 for 063.
        Calls.Add("1400000061", "2001-03-05 23:59", "销售跟踪回访", "公司类型", Calls.Company, "回访测试公司", "回访测试部", "张回访", "提醒", "甲的电话")
        Calls.Add("1400000062", "2001-03-15 08:00", "服务跟踪回访", "个人类型", "P14001", "回访个人", "回访测试部", "张回访", "不提醒", "乙的电话")
        Calls.Add("1500000063", "2001-03-05 08:00", "服务跟踪回访", "公司类型", Calls.Company, "回访测试公司", "回访二部", "钱回访", "不提醒", "丙的电话")
        Ui.Run(Sub()
                   App.Main.Show()
                   App.Main.电话记录管理SToolStripMenuItem.PerformClick()
                   Dim f As telmang = App.telmang
                   f.chkDate.Checked = False
                   ' From 5 to 5 March the search must find 061 and 063. 061 at 23:59 counts, so
                   ' the end day is taken whole. 062 on the 15th is outside the range.
                   f.dtp1.Value = New Date(2001, 3, 5)
                   f.dtp2.Value = New Date(2001, 3, 5)
                   f.ToolStripButton2.PerformClick()
                   Assert.Equal("以上共有 2 条电话记录。", f.lb.Text)
                   Assert.Equal("1400000061 1500000063", Calls.Grid(f.dtgView, 13))
                   f.dtp2.Value = New Date(2001, 3, 31)
                   ' Widening the range to 31 March brings in 062. Picking 回访测试部 drops 063, which
                   ' is in 回访二部.
                   f.cmbYeWuBM.SelectedIndex = f.cmbYeWuBM.FindString("回访测试部")
                   f.ToolStripButton2.PerformClick()
                   Assert.Equal("1400000061 1400000062", Calls.Grid(f.dtgView, 13))
                   ' 061 is 销售跟踪回访, so this type leaves 062 alone.
                   f.cmbTelLui.SelectedIndex = f.cmbTelLui.FindString("服务跟踪回访")
                   f.ToolStripButton2.PerformClick()
                   Assert.Equal("1400000062", Calls.Grid(f.dtgView, 13))
                   ' After ToolStripButton1, chkDate is checked again. 063 is found below despite
                   ' being in 回访二部, so the department chosen earlier no longer applies.
                   f.ToolStripButton1.PerformClick()
                   Assert.True(f.chkDate.Checked)
                   f.chkDate.Checked = False
                   f.cmbCustLui.Text = "公司类型"
                   ' TEL1400 and 钱 are only parts of the stored TEL14001 and 钱回访, and they are
                   ' expected to match 063.
                   f.txtCustNo.Text = "TEL1400"
                   f.txtYeWuName.Text = "钱"
                   f.ToolStripButton2.PerformClick()
                   Assert.Equal("1500000063", Calls.Grid(f.dtgView, 13))
                   f.txtYeWuName.Text = ""
                   ' The name part and 提醒 together leave 061. 063 is 不提醒, and 062 belongs to an
                   ' individual.
                   f.txtCustName.Text = "测试公司"
                   f.cmbTiXing.Text = "提醒"
                   f.ToolStripButton2.PerformClick()
                   Assert.Equal("1400000061", Calls.Grid(f.dtgView, 13))
                   ' ToolStripButton8 collapses the detail panel. The menu item opens it again,
                   ' and the button's text then reads 隐藏详细信息.
                   f.ToolStripButton8.PerformClick()
                   Assert.True(f.SplitContainer1.Panel2Collapsed)
                   f.详细信息ToolStripMenuItem.PerformClick()
                   Assert.Equal("隐藏详细信息", f.ToolStripButton8.Text)
                   ' The grid holds only 061 now. Selecting it must copy its note, salesperson,
                   ' department and reminder into the detail fields.
                   f.dtgView.Rows(0).Selected = True
                   Assert.Equal("甲的电话|张回访|回访测试部|提醒", String.Join("|", f.rchstNote.Text, f.txtstYEWU.Text, f.cmbstYEWUBM.Text, f.cmbstTX.Text))
                   f.Close()
                   App.Main.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub TelmangDeletesOnlyTheSelectedCallsOnceConfirmed()
        Calls.Add("1400000071", "2001-04-05 10:00", "销售跟踪回访", "公司类型", Calls.Company, "回访测试公司", "回访测试部", "张回访", "不提醒", "删掉")
        Calls.Add("1400000072", "2001-04-06 10:00", "销售跟踪回访", "公司类型", Calls.Company, "回访测试公司", "回访测试部", "张回访", "提醒", "留下")
        Ui.Run(Sub()
                   App.telmang.Show()
                   App.telmang.txtCustNo.Text = Calls.Company
                   App.telmang.ToolStripButton2.PerformClick()
                   App.telmang.dtgView.ClearSelection()
               End Sub)
        Try
            ' With the selection cleared, the delete button is refused before any confirmation is
            ' asked.
            Assert.Equal("没有选择要删除的记录...", Ui.Said(Sub() App.telmang.ToolStripButton9.PerformClick()))
            Ui.Run(Sub() Calls.Pick(App.telmang.dtgView, "1400000071"))
            Ui.Reply = DialogResult.No
            ' The menu item counts one selected call in its question. Declining leaves both rows
            ' in b_tel, as checked next.
            Assert.Equal("确定要删除选择的记录吗？共有：1条。", Ui.Said(Sub() App.telmang.删除DToolStripMenuItem.PerformClick()))
            Ui.Reply = DialogResult.Yes
            Assert.Equal(2, Database.Rows("select no from b_tel where CustNo=@p0", Calls.Company).Count)
            ' The second try goes through the toolbar button with the answer back at Yes. Only 072
            ' must remain in the grid and the table, and one deletion is logged.
            Ui.Said(Sub() App.telmang.ToolStripButton9.PerformClick())
            Ui.Run(Sub() Assert.Equal("1400000072", Calls.Grid(App.telmang.dtgView, 13)))
            Assert.Equal("1400000072", String.Join(" ", Database.Rows("select no from b_tel where CustNo=@p0", Calls.Company).Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim)))
            Assert.Contains("删除电话记录共：1条", Calls.Logs())
        Finally
            Ui.Reply = DialogResult.Yes
            Ui.Run(Sub() App.telmang.Close())
        End Try
    End Sub

    <Fact>
    Public Sub CallRightsRefuseAUserWithoutThem()
        Calls.Add("1400000081", "2001-05-05 10:00", "销售跟踪回访", "公司类型", Calls.Company, "回访测试公司", "回访测试部", "张回访", "不提醒", "无权")
        ' tel14 is the user Calls.Ready inserts. CleanUp clears its b_set rows, so it starts with
        ' none.
        SystemLoginName = "tel14"
        Ui.Run(Sub()
                   App.Main.Show()
                   App.Main.ToolStripButton7.PerformClick()
                   Dim f As telmang = App.telmang
                   f.ToolStripButton3.PerformClick()
                   Assert.Equal("您没有［新建电话记录］的权限......", App.Main.StatMessage.Text)
                   ' The refused 新建 leaves no TelUse form behind.
                   Assert.True(Gone(App.m_TelUse))
                   f.txtCustNo.Text = Calls.Company
                   f.ToolStripButton2.PerformClick()
                   f.dtgView.SelectAll()
                   f.ToolStripButton9.PerformClick()
                   Assert.Equal("您没有［删除电话记录］的权限......", App.Main.StatMessage.Text)
                   f.打印PToolStripMenuItem.PerformClick()
                   Assert.Equal("您没有［打印电话记录］的权限......", App.Main.StatMessage.Text)
                   ' TelUse still opens from the main menu, but its save is refused with the same
                   ' message as the toolbar.
                   App.Main.新电话记录tToolStripMenuItem.PerformClick()
                   App.TelUse.mskNo.Text = "1400000082"
                   App.TelUse.btnSave.PerformClick()
                   Assert.Equal("您没有［新建电话记录］的权限......", App.Main.StatMessage.Text)
                   App.TelUse.Close()
                   f.Close()
                   App.Main.Close()
               End Sub)
        ' Only the call added at the start remains for the company: the refused save added
        ' nothing, and the refused delete removed nothing.
        Assert.Equal(1, Database.Rows("select no from b_tel where CustNo=@p0", Calls.Company).Count)
    End Sub
End Class

''' <summary>
''' The department, salesperson, customers and user the call and reminder tests need (other screens own
''' their entry), made before each test and removed after it with the calls, quotations and settings it left.
''' </summary>
Friend NotInheritable Class Calls
    ''' <summary>
    ''' The test company's number, used for its b_ltd row and as ParentNo of its contacts. CleanUp
    ''' deletes both by it.
    ''' </summary>
    Public Const Company As String = "TEL14001"

    Public Shared Sub Ready()
        ' CleanUp runs first, so rows left by a run that never reached Dispose do not clash with
        ' the inserts below.
        CleanUp()
        SystemBM = "回访测试部"
        ' The department number 14 is the prefix of the call numbers the tests expect, such as
        ' 1400000000 and 1400000042.
        SystemBMNO = "14"
        Database.Exec("insert into b_bm (BmNo,BmName) values ('14','回访测试部')")
        Database.Exec("insert into b_yewu (ywNo,ywName,zhiwu,bmName) values ('Y1401','张回访','业务员','回访测试部')")
        Database.Exec("insert into b_ltd (bmName,ywName,LtdNo,LtdName) values ('回访测试部','张回访',@p0,'回访测试公司')", Company)
        Database.Exec("insert into b_LinkMan (LinkManNo,LinkMan,ZhiWu,Bm,ParentNo) values ('L14001','王联系','经理','财务部',@p0)", Company)
        Database.Exec("insert into b_LinkMan (LinkManNo,LinkMan,ZhiWu,Bm,ParentNo) values ('L14002','李联系','经理','采购部',@p0)", Company)
        Database.Exec("insert into b_users (UserNo,UserName,ID,BmName) values ('914','tel14',@p0,'回访测试部')", New sqlset().IDto(""))
    End Sub

    Public Shared Sub CleanUp()
        ' Restores the department, department number and login that Ready and the rights test
        ' change.
        SystemBM = "生产部"
        SystemBMNO = "01"
        SystemLoginName = "admin"
        Database.Exec("delete from b_bm where BmName='回访测试部'")
        Database.Exec("delete from b_yewu where bmName='回访测试部'")
        Database.Exec("delete from b_ltd where LtdNo=@p0", Company)
        Database.Exec("delete from b_LinkMan where ParentNo=@p0", Company)
        Database.Exec("delete from b_Individual where LinkManNo='P14001'")
        Database.Exec("delete from b_users where UserName='tel14'")
        Database.Exec("delete from b_set where UserName='tel14' or (UserName='admin' and SystemStr='TsShow')")
        ' Calls are deleted by department, so every call a test adds must be in 回访测试部 or 回访二部 to
        ' be removed here.
        Database.Exec("delete from b_tel where yewuBM in ('回访测试部','回访二部')")
        Database.Exec("delete from b_bj where 发货单位 in ('回访测试部','回访二部')")
    End Sub

    ''' <summary>A call as TelUse stores it, every column filled.</summary>
    Public Shared Sub Add(ByVal no As String, ByVal time As String, ByVal type As String, ByVal custLui As String, ByVal custNo As String, ByVal custName As String,
                   ByVal bm As String, ByVal yewu As String, ByVal remind As String, ByVal note As String, Optional ByVal nextTime As String = "2001-01-01 10:00")
        ' The contact, its department and TelStr are fixed to 李联系, 采购部 and 回电. @p0 to @p10 take
        ' the values in the order listed. NextTelTime defaults to 2001-01-01 10:00.
        Database.Exec("insert into b_tel (date,TelLui,CustLui,CustNo,CustName,CustLinkMan,CustLinkBM,yewuBM,yewuName,NextYesOrNo,NextTelTime,TelStr,TelNote,no) " &
                      "values (@p0,@p1,@p2,@p3,@p4,'李联系','采购部',@p5,@p6,@p7,@p8,'回电',@p9,@p10)",
                      CDate(time), type, custLui, custNo, custName, bm, yewu, remind, CDate(nextTime), note, no)
    End Sub

    ''' <summary>The stored columns of one call, trimmed, joined with |.</summary>
    Public Shared Function Stored(ByVal no As String, ByVal ParamArray columns() As String) As String
        ' The call must exist: indexing the first row of an empty result throws.
        Dim row As DataRow = Database.Rows("select * from b_tel where no=@p0", no)(0)
        Return String.Join("|", columns.Select(Function(c) row(c).ToString.Trim))
    End Function

    ''' <summary>One column of a grid's rows, trimmed and sorted, joined with spaces.</summary>
    Public Shared Function Grid(ByVal view As DataGridView, ByVal column As Integer) As String
        ' Sorted with an ordinal comparer so the grid's own order does not matter: 1500000063 and
        ' 1400000061 always come out as "1400000061 1500000063".
        Return String.Join(" ", view.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(column).Value.ToString.Trim).OrderBy(Function(s) s, StringComparer.Ordinal))
    End Function

    ''' <summary>Selects the one grid row whose cells hold the text, as a click on it would.</summary>
    Public Shared Sub Pick(ByVal view As DataGridView, ByVal text As String)
        ' Clearing first leaves exactly one row selected, which the delete test relies on for its
        ' count of 1. First throws when no row holds the text.
        view.ClearSelection()
        view.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells.Cast(Of DataGridViewCell).Any(Function(c) c.Value.ToString.Trim = text)).Selected = True
    End Sub

    ''' <summary>The log entries, one a line, each line between line feeds.</summary>
    Public Shared Function Logs() As String
        ' The leading and trailing line feeds frame the first and last entries too, so a check
        ' such as vbLf & text & vbLf matches any whole line.
        Return vbLf & String.Join(vbLf, Database.Rows("select 操作内容 from b_SqlLog").Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim)) & vbLf
    End Function
End Class
