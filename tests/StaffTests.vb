Imports Tests.CustomerTests

''' <summary>Salespeople (yewubrow, pepinf), the company's departments (bm) and its own details (myLtdset).</summary>
Public Class StaffTests
    ''' <summary>
    ''' Shared by every test here as the department the fixture rows point at; its Tel and Fax set
    ''' in the constructor come back later as the sender numbers on a quotation.
    ''' </summary>
    Private Const Dept As String = "员工测试部"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before each one; the department is
    ''' added only when absent and is never deleted, so repeated runs reuse one row.
    ''' </summary>
    Public Sub New()
        Database.Ready()
        If Database.Rows("select * from b_bm where BmName=@p0", Dept).Count = 0 Then
            Database.Exec("insert into b_bm (BmNo,BmName,Tel,Fax) values ('81',@p0,'5558101','5558102')", Dept)
        End If
    End Sub

    ''' <summary>True when the combo lists that name (bound lists hold nchar-padded names).</summary>
    Private Shared Function Offers(ByVal box As ComboBox, ByVal name As String) As Boolean
        ' Items are compared through GetItemText after Trim, so a bound name read back with
        ' trailing padding still equals the plain name passed in.
        Return Enumerable.Range(0, box.Items.Count).Any(Function(i) box.GetItemText(box.Items(i)).Trim = name)
    End Function

    <Fact>
    Public Sub SalespeopleAreListedDeletedAndPrinted()
        ' Rows from an interrupted earlier run are cleared first, so the insert below cannot
        ' collide on ywNo.
        Database.Exec("delete from b_yewu where ywNo in ('901','902')")
        ' The insert gives no column list, so the values follow b_yewu's column order; the same
        ' order (ywNo, ywName, Xb, zhiwu, bmName, tel) appears as the report header asserted
        ' below.
        Database.Exec("insert into b_yewu values ('901','员工甲','男','经理',@p0,'5559001'),('902','员工乙','女','销售代表',@p0,'5559002')", Dept)
        ' The report's ltdName line is checked against this value, read before the screens open.
        Dim title As String = New sqlset().GetLtdName(), text As String = Nothing
        Dim y As yewubrow = Nothing
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.ToolStripButton5.PerformClick()
                       y = App.yewubrow
                       ' Subset rather than equality, because other salespeople may already be in
                       ' the table.
                       Assert.Subset(New HashSet(Of String)(Numbers(y.dtgView, "编号")), New HashSet(Of String)({"901", "902"}))
                       Assert.True(ChooseRow(y.dtgView, "编号", "902"))
                   End Sub)
            ' With one row chosen, the print button first reports how many records will print and
            ' notes that an empty selection prints all of them.
            Assert.Equal("当前您选择要打印的记录有：1条。" & vbCr & vbCr & "如果不选择记录，则打印全部记录...",
                         Shows(Of logPrint)(Sub() y.ToolStripButton4.PerformClick(), Sub(f) text = f.rptView.ReportSource.RenderText()))
            Dim lines As String() = text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            ' The rendered report has three fixed lines (report name, company name, column header)
            ' and then one tab-separated line per printed row; only 902 was selected, so exactly
            ' one data line follows.
            Assert.Equal({"[rptYw.rpt]", "ltdName: " & title, String.Join(vbTab, {"ywNo", "ywName", "Xb", "zhiwu", "bmName", "tel"}),
                          String.Join(vbTab, {"902", "员工乙", "女", "销售代表", Dept, "5559002"})}, lines)
            Ui.Run(Sub() y.dtgView.ClearSelection())
            ' With nothing selected the same print goes through without the selection message, so
            ' the returned text is empty.
            Assert.Equal("", Shows(Of logPrint)(Sub() y.打印PToolStripMenuItem.PerformClick(), Sub(f) text = f.rptView.ReportSource.RenderText()))
            ' Every row prints: 3 fixed lines plus one per b_yewu row, e.g. 12 rows give 15 lines.
            Assert.Equal(Database.Rows("select * from b_yewu").Count + 3, text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).Length)
            Ui.Run(Sub() Assert.True(ChooseRow(y.dtgView, "编号", "901")))
            ' Answering No to the delete prompt must leave the row in the table; the next step
            ' answers Yes and expects it gone.
            Ui.Reply = DialogResult.No
            Assert.Equal("真的要删除选择的记录吗？......", Ui.Said(Sub() y.ToolStripButton2.PerformClick()))
            Assert.Equal(1, Database.Rows("select * from b_yewu where ywNo='901'").Count)
            Ui.Reply = DialogResult.Yes
            Ui.Said(Sub() y.ToolStripButton2.PerformClick())
            Assert.Equal(0, Database.Rows("select * from b_yewu where ywNo='901'").Count)
            ' The grid is read again after the delete, so the list must refresh itself: 901
            ' disappears while 902 stays.
            Ui.Run(Sub()
                       Assert.DoesNotContain("901", Numbers(y.dtgView, "编号"))
                       Assert.Contains("902", Numbers(y.dtgView, "编号"))
                   End Sub)
        Finally
            ' Yes is put back so a No left by a failed assertion cannot answer a prompt in a later
            ' test.
            Ui.Reply = DialogResult.Yes
            Ui.Run(Sub()
                       ' The child list is closed before Main.
                       App.yewubrow.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_yewu where ywNo in ('901','902')")
        End Try
    End Sub

    <Fact>
    Public Sub ASalespersonAddedInPepinfIsNumberedAndListed()
        ' Cleanup goes by name because the number is generated and not known in advance.
        Database.Exec("delete from b_yewu where ywName='新业务员'")
        ' The expected number is worked out from the largest numeric ywNo and popNoLong before the
        ' form opens, so it must match what the form proposes.
        Dim no As String = NextNo("select max(cast(ywNo as int)) from b_yewu", popNoLong)
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.ToolStripMenuItem14.PerformClick()
                       App.yewubrow.ToolStripButton1.PerformClick()
                       Dim p As pepinf = App.pepinf
                       ' A double-click on the number box is what fills in the proposed number;
                       ' typing is not needed.
                       Raise(p.txtNo, "OnDoubleClick")
                       Assert.Equal(no, p.txtNo.Text)
                       p.txtName.Text = "新业务员"
                       p.cmbZhiwu.Text = "大客户专员"
                       Pick(p.cmbBm, Dept)
                       ' This choice must be stored as Xb '女', as asserted after the save.
                       p.rdiGril.Checked = True
                       p.mskTel.Text = "13900009001"
                   End Sub)
            Assert.Equal("保存完成......", Ui.Said(Sub() App.pepinf.btnSave.PerformClick()))
            Dim row As DataRow = Database.Rows("select * from b_yewu where ywNo=@p0", no)(0)
            ' Stored values are trimmed before comparison because the columns come back padded.
            Assert.Equal({"新业务员", "女", "大客户专员", Dept}, {row("ywName"), row("Xb"), row("zhiwu"), row("bmName")}.Select(Function(v) v.ToString.Trim))
            ' The list opened behind pepinf must show the new number without being reopened.
            Ui.Run(Sub() Assert.Contains(no, Numbers(App.yewubrow.dtgView, "编号")))
        Finally
            Ui.Run(Sub()
                       App.pepinf.Close()
                       App.yewubrow.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_yewu where ywName='新业务员'")
        End Try
    End Sub

    <Fact>
    Public Sub PepinfRefusesAMissingValueOrADuplicateNumberOrName()
        ' 911 stands for an existing salesperson; 912 is a free number used for the attempts,
        ' which must all be refused.
        Database.Exec("delete from b_yewu where ywNo in ('911','912')")
        Database.Exec("insert into b_yewu (ywNo,ywName,bmName) values ('911','已有员工',@p0)", Dept)
        Dim p As pepinf = Nothing
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.ToolStripMenuItem13.PerformClick()
                       p = App.pepinf
                       p.txtNo.Text = "912"
                       p.cmbZhiwu.Text = "经理"
                       Pick(p.cmbBm, Dept)
                       ' The checks come in a fixed order: a missing name is reported first, then
                       ' a name already taken (912 is free but 已有员工 belongs to 911), then a number
                       ' already taken with a new name.
                       p.btnSave.PerformClick()
                       Assert.Equal("此项不完整，请输入姓名......", p.ErrPro.GetError(p.txtName))
                       p.txtName.Text = "已有员工"
                       p.btnSave.PerformClick()
                       Assert.Equal("此姓名已存在，请重新输入......", p.ErrPro.GetError(p.txtName))
                       p.txtNo.Text = "911"
                       p.txtName.Text = "另一员工"
                       p.btnSave.PerformClick()
                       Assert.Equal("此编号已存在，请重新输入......", p.ErrPro.GetError(p.txtNo))
                   End Sub)
            ' Only the pre-inserted 911 row may exist, proving none of the three refused saves
            ' wrote anything.
            Assert.Equal(1, Database.Rows("select * from b_yewu where ywNo in ('911','912')").Count)
        Finally
            Ui.Run(Sub()
                       App.pepinf.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_yewu where ywNo in ('911','912')")
        End Try
    End Sub

    <Fact>
    Public Sub StaffScreensRefuseWhatTheUserHasNoRightFor()
        Database.Exec("delete from b_users where UserName='staffgate'")
        Database.Exec("delete from b_set where UserName='staffgate'")
        ' The user gets ID '201', which IDto gives for an empty password, and no b_set rows, so
        ' every guarded action should be refused.
        Database.Exec("insert into b_users (UserNo,UserName,ID) values ('972','staffgate','201')")
        Database.Exec("delete from b_yewu where ywNo='921'")
        Database.Exec("insert into b_yewu (ywNo,ywName,bmName) values ('921','权限员工',@p0)", Dept)
        Try
            ' Screens check rights against this login name; it is put back to admin in Finally so
            ' later tests run with full rights.
            SystemLoginName = "staffgate"
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.ToolStripMenuItem20.PerformClick()
                       Assert.Equal("您没有［公司信息设置］的权限......", App.Main.StatMessage.Text)
                       ' A refused screen must not even be created.
                       Assert.True(Gone(App.m_myLtdset))
                       App.Main.ToolStripMenuItem14.PerformClick()
                       Dim y As yewubrow = App.yewubrow
                       Assert.True(ChooseRow(y.dtgView, "编号", "921"))
                       y.ToolStripButton2.PerformClick()
                       Assert.Equal("您没有［删除业务员／销售员］的权限......", App.Main.StatMessage.Text)
                       y.ToolStripButton4.PerformClick()
                       Assert.Equal("您没有［打印业务员／销售员信息］的权限......", App.Main.StatMessage.Text)
                       y.ToolStripButton1.PerformClick()
                       Assert.Equal("您没有［新建业务员／销售员］的权限......", App.Main.StatMessage.Text)
                       ' The new-salesperson button is refused before pepinf is built.
                       Assert.True(Gone(App.m_pepinf))
                       ' Opened from the menu instead, pepinf shows, so the right is checked a
                       ' second time when saving.
                       App.Main.ToolStripMenuItem13.PerformClick()
                       App.pepinf.txtNo.Text = "922"
                       App.pepinf.txtName.Text = "无权员工"
                       App.pepinf.cmbZhiwu.Text = "经理"
                       Pick(App.pepinf.cmbBm, Dept)
                       ' The status text is cleared so the message asserted next can only come
                       ' from the save.
                       App.Main.StatMessage.Text = ""
                       App.pepinf.btnSave.PerformClick()
                       Assert.Equal("您没有［新建业务员／销售员］的权限......", App.Main.StatMessage.Text)
                   End Sub)
            ' Neither the refused delete nor the refused save may change the table.
            Assert.Equal(1, Database.Rows("select * from b_yewu where ywNo='921'").Count)
            Assert.Equal(0, Database.Rows("select * from b_yewu where ywNo='922'").Count)
        Finally
            SystemLoginName = "admin"
            Ui.Run(Sub()
                       App.pepinf.Close()
                       App.yewubrow.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_yewu where ywNo in ('921','922')")
            Database.Exec("delete from b_users where UserName='staffgate'")
        End Try
    End Sub

    <Fact>
    Public Sub TheCompanyDetailsGoOnTheQuotationAndIntoTheRegistrationCode()
        ' The company row and this machine's syslogin row are captured before the test changes
        ' them, and written back in Finally.
        Dim before As DataRowCollection = Database.Rows("select * from b_myltdinf")
        Dim machine As String = ReadPhysicalDrive().Trim
        Dim login As DataRowCollection = Database.Rows("select * from syslogin where expname=@p0", machine)
        Dim bm As String = SystemBM, sender As String() = Nothing, code As String = Nothing, name As String = Nothing
        Database.Exec("delete from b_ltd where LtdNo='80201'")
        Database.Exec("insert into b_ltd (LtdNo,LtdName,Tel1,Fax1) values ('80201','收报价公司','5558201','5558202')")
        Try
            ' With this department current, the quotation takes its sender phone and fax from the
            ' department row made in the constructor.
            SystemBM = Dept
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.ToolStripMenuItem20.PerformClick()
                       ' Validation order: an empty company name is reported first, then a missing
                       ' company phone.
                       App.myLtdset.txtLtdName.Text = ""
                       App.myLtdset.btnSave.PerformClick()
                       Assert.Equal("请输入公司名称......", App.myLtdset.ErrPro.GetError(App.myLtdset.txtLtdName))
                       App.myLtdset.txtLtdName.Text = "本公司测试"
                       App.myLtdset.txtAddress.Text = "本公司路8号"
                       App.myLtdset.mskTel1.Text = ""
                       App.myLtdset.btnSave.PerformClick()
                       Assert.Equal("请输入一个公司电话......", App.myLtdset.ErrPro.GetError(App.myLtdset.mskTel1))
                       App.myLtdset.mskTel1.Text = "02155588001"
                       App.myLtdset.mskFax1.Text = "02155588002"
                   End Sub)
            Assert.Equal("保存完成.......", Ui.Said(Sub() App.myLtdset.btnSave.PerformClick()))
            ' Exactly one company row must remain after the save.
            Assert.Equal({"本公司测试"}, Database.Rows("select LtdName from b_myltdinf").Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim))
            Ui.Run(Sub()
                       App.myLtdset.Close()
                       ' Reopening the form must load the saved values from the table, not keep
                       ' them from the closed form.
                       App.Main.ToolStripMenuItem20.PerformClick()
                       Assert.Equal({"本公司测试", "本公司路8号"}, {App.myLtdset.txtLtdName.Text, App.myLtdset.txtAddress.Text})
                       App.myLtdset.Close()
                       App.Main.ToolStripMenuItem18.PerformClick()
                       App.bj.txtCustNO.Text = "80201"
                       ' A b_bj row is inserted under the form's own generated number, so the
                       ' print settings have a quotation to work from.
                       Database.Exec("insert into b_bj (客户类别,客户编号,收货单位,单号) values ('公司客户','80201','收报价公司',@p0)", App.bj.txtNO.Text)
                   End Sub)
            Shows(Of bjPrintset)(Sub() App.bj.ToolStripButton8.PerformClick(),
                                 Sub(f) sender = {f.txtLtdName.Text, f.txtLtdAddress.Text, f.txtSenderTel.Text, f.txtSenderFax.Text})
            ' Name and address come from the company details, while phone and fax are the
            ' department's 5558101 and 5558102, not the company numbers typed above.
            Assert.Equal({"本公司测试", "本公司路8号", "5558101", "5558102"}, sender)
            ' Main is closed before the start screen runs again.
            Ui.Run(Sub() App.Main.Close())
            Database.Exec("delete from syslogin where expname=@p0", machine)
            ' A start count of 301 is past the trial, so the start screen opens reg instead of
            ' login.
            Database.Exec("insert into syslogin (expname,expt,explogin,exptohdd) values (@p0,'301','','')", machine)
            Shows(Of reg)(Sub() App.StartScreen.Show(), Sub(f)
                                                            name = f.txtLtdName.Text
                                                            code = f.txtID.Text
                                                        End Sub)
            Ui.Until(Function() Gone(App.m_StartScreen), 60)
            Assert.Equal("本公司测试", name)
            ' The registration code shown is idtoreg of the company name followed by this
            ' machine's drive string.
            Assert.Equal(New sqlset().idtoreg("本公司测试") & machine, code)
        Finally
            SystemBM = bm
            Ui.Run(Sub()
                       App.bj.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_ltd where LtdNo='80201'")
            Database.Exec("delete from b_bj where 客户编号='80201'")
            Database.Exec("delete from b_myltdinf")
            ' ItemArray gives the values in column order, matching the positional parameters of
            ' the insert.
            For Each row As DataRow In before
                Database.Exec("insert into b_myltdinf values (@p0,@p1,@p2,@p3,@p4,@p5)", row.ItemArray)
            Next
            Database.Exec("delete from syslogin where expname=@p0", machine)
            For Each row As DataRow In login
                Database.Exec("insert into syslogin values (@p0,@p1,@p2,@p3)", row.ItemArray)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub ADepartmentAddedInBmIsOfferedAtLoginAndInQuotationsAndCallsUntilDeleted()
        ' The expected department number is worked out from the largest numeric BmNo before bm
        ' opens.
        Dim no As String = NextNo("select max(cast(BmNo as int)) from b_bm", bmNoLong)
        Dim bm As String = SystemBM, offered As New List(Of Boolean)
        ' Each run opens login, a quotation and a call record in turn, records whether each
        ' department list offers the new name, and closes each form, so the lists are rebuilt from
        ' the table every time.
        Dim look As Action = Sub()
                                 App.login.Show()
                                 offered.Add(Offers(App.login.cmbBM, "新设部门"))
                                 App.login.Close()
                                 App.Main.ToolStripMenuItem18.PerformClick()
                                 offered.Add(Offers(App.bj.cmbBM, "新设部门"))
                                 App.bj.Close()
                                 App.Main.新电话记录tToolStripMenuItem.PerformClick()
                                 offered.Add(Offers(App.TelUse.cmbBM, "新设部门"))
                                 App.TelUse.Close()
                             End Sub
        Try
            SystemBM = Dept
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.ToolStripMenuItem4.PerformClick()
                       Raise(App.bm.txtNo, "OnDoubleClick")
                       Assert.Equal(no, App.bm.txtNo.Text)
                       App.bm.txtName.Text = "新设部门"
                       App.bm.txtTel.Text = "5558301"
                   End Sub)
            Assert.Equal("保存完成......", Ui.Said(Sub() App.bm.btnSave.PerformClick()))
            Assert.Equal("新设部门", Database.Rows("select BmName from b_bm where BmNo=@p0", no)(0)(0).ToString.Trim)
            Ui.Run(look)
            ' All three lists must offer the department just saved.
            Assert.Equal({True, True, True}, offered)
            Ui.Run(Sub() Assert.True(ChooseRow(App.bm.DataGridView1, "部门名称", "新设部门")))
            Ui.Said(Sub() App.bm.btnDel.PerformClick())
            Assert.Equal(0, Database.Rows("select * from b_bm where BmName='新设部门'").Count)
            offered.Clear()
            Ui.Run(look)
            ' After the delete, none of the three lists may offer it, so each list reads b_bm when
            ' the form opens.
            Assert.Equal({False, False, False}, offered)
        Finally
            SystemBM = bm
            Ui.Run(Sub()
                       App.bm.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_bm where BmName='新设部门'")
        End Try
    End Sub
End Class
