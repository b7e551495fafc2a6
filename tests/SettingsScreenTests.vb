Imports System.Reflection

''' <summary>用户设置, 权限设置, 修改密码 and 选项, opened from Main's 设置 menu, and the rules they rest on.</summary>
Public Class SettingsScreenTests
    ''' <summary>
    ''' Used for users created here and for the department the user form lists.
    ''' </summary>
    Private Const Dept As String = "设置测试部"

    Public Sub New()
        Database.Ready()
    End Sub

    ''' <summary>A user set up by the test itself (not the job under test), with no rights stored.</summary>
    Private Shared Sub NewUser(ByVal name As String, ByVal no As String, ByVal password As String)
        ' Dropping first lets a rerun reuse the name after an earlier failure.
        Drop(name)
        ' The password is stored through sqlset.IDto, the same transform the tests compare
        ' against, and no b_set row is written, so the user has no rights.
        Database.Exec("insert into b_users (UserNo,UserName,ID,BmName) values (@p0,@p1,@p2,@p3)", no, name, New sqlset().IDto(password), Dept)
    End Sub

    Private Shared Sub Drop(ByVal name As String)
        ' Removes both the user and every stored right or option for that name.
        Database.Exec("delete from b_users where UserName=@p0", name)
        Database.Exec("delete from b_set where UserName=@p0", name)
    End Sub

    Private Shared Function Granted(ByVal name As String) As List(Of String)
        ' Only rights stored as 是 count; values are trimmed before comparing.
        Return Database.Rows("select SystemStr from b_set where UserName=@p0 and YesOrNo='是'", name).Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim).ToList
    End Function

    Private Shared Sub SelectUser(ByVal grid As DataGridView, ByVal name As String)
        ' Cleared first so the named row is the only one selected; First throws if the name is not
        ' in the grid.
        grid.ClearSelection()
        grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("用户名").Value.ToString.Trim = name).Selected = True
    End Sub

    <Fact>
    Public Sub UserSetAddsAUserWithDepartmentAndPasswordThenDeletesIt()
        Drop("新用户甲")
        ' The department must exist for cmbBm to offer it.
        Database.Exec("insert into b_bm (BmNo,BmName,Tel,Fax) values ('S1',@p0,'','')", Dept)
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.ToolStripMenuItem3.PerformClick()
                       Dim f As UserSet = App.UserSet
                       ' Control.OnDoubleClick is protected, so it is invoked by reflection. The
                       ' assertion on the stored number's length shows the double-click fills a
                       ' number UserLong characters long.
                       GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtNo, {EventArgs.Empty})
                       f.txtName.Text = "新用户甲"
                       f.TxtUserID1.Text = "pw15"
                       f.txtUserID2.Text = "pw15"
                       f.cmbBm.SelectedIndex = f.cmbBm.FindString(Dept)
                       f.btnAdd.PerformClick()
                   End Sub)
            Dim added As DataRowCollection = Database.Rows("select UserNo,ID,BmName from b_users where UserName='新用户甲'")
            Assert.Equal(1, added.Count)
            ' The generated number has exactly UserLong characters.
            Assert.Equal(UserLong, added(0)("UserNo").ToString.Trim.Length)
            ' The password is stored transformed by IDto, not as typed.
            Assert.Equal(New sqlset().IDto("pw15"), added(0)("ID").ToString.Trim)
            Assert.Equal(Dept, added(0)("BmName").ToString.Trim)
            ' One log row records the new user.
            Assert.Equal(1, Database.Rows("select * from b_SqlLog where 操作内容='新增用户名［新用户甲］'").Count)
            Dim said As String = Ui.Said(Sub()
                                             Assert.Contains(App.UserSet.dtgView.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells("用户名").Value.ToString.Trim = "新用户甲")
                                             SelectUser(App.UserSet.dtgView, "新用户甲")
                                             App.UserSet.btnDel.PerformClick()
                                         End Sub)
            ' Deleting asks for confirmation; the user is then gone from both the table and the
            ' grid.
            Assert.StartsWith("确定要删除选择的用户吗？", said)
            Assert.Equal(0, Database.Rows("select * from b_users where UserName='新用户甲'").Count)
            Ui.Run(Sub() Assert.DoesNotContain(App.UserSet.dtgView.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells("用户名").Value.ToString.Trim = "新用户甲"))
        Finally
            Drop("新用户甲")
            ' The department row is removed even if an assertion failed.
            Database.Exec("delete from b_bm where BmName=@p0", Dept)
            Ui.Run(Sub() App.Main.Close())
        End Try
    End Sub

    <Fact>
    Public Sub UserSetRefusesTakenNumbersAndNamesUnequalPasswordsAndProtectedDeletes()
        Drop("新用户乙")
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.ToolStripMenuItem3.PerformClick()
                       Dim f As UserSet = App.UserSet
                       f.txtNo.Text = "001"
                       f.txtName.Text = "新用户乙"
                       f.btnAdd.PerformClick()
                       ' Checks run in order, number, then name, then passwords, and each error
                       ' sits on its own field.
                       Assert.Equal("此用户编号已存在，请重新输入......", f.ErrPro.GetError(f.txtNo))
                       f.txtNo.Text = "951"
                       f.txtName.Text = "admin"
                       f.btnAdd.PerformClick()
                       Assert.Equal("此用户名已存在，请重新输入......", f.ErrPro.GetError(f.txtName))
                       f.txtName.Text = "新用户乙"
                       f.TxtUserID1.Text = "a"
                       f.txtUserID2.Text = "b"
                       f.btnAdd.PerformClick()
                       ' Unequal passwords are reported on the second field.
                       Assert.Equal("两次输入的用户密码不一样,请重新输入...", f.ErrPro.GetError(f.txtUserID2))
                   End Sub)
            ' None of the refused attempts stored a row.
            Assert.Equal(0, Database.Rows("select * from b_users where UserName='新用户乙' or UserNo='951'").Count)
            Dim said As String = Ui.Said(Sub()
                                             SelectUser(App.UserSet.dtgView, "admin")
                                             App.UserSet.btnDel.PerformClick()
                                         End Sub)
            ' The expected text holds the confirmation and then the refusal for admin.
            Assert.Equal("确定要删除选择的用户吗？" & vbCr & vbCr & "请不要删除已登录在线的用户，否则会出现意想不到的错误......" & vbLf & "超级用户：admin不能删除...", said)
            NewUser("新用户乙", "952", "")
            ' Logged in as 新用户乙 and given only DelUser, so the refusal below comes from deleting
            ' the logged-in user, not from a missing right.
            SystemLoginName = "新用户乙"
            Database.Exec("insert into b_set (UserNo,UserName,SystemStr,YesOrNo,BZstr) values ('','新用户乙','DelUser','是','')")
            said = Ui.Said(Sub()
                               ' Refreshed so the grid lists the user just inserted.
                               App.UserSet.刷新RToolStripMenuItem.PerformClick()
                               SelectUser(App.UserSet.dtgView, "新用户乙")
                               App.UserSet.btnDel.PerformClick()
                           End Sub)
            ' The user cannot delete itself while logged in; both rows remain.
            Assert.EndsWith(vbLf & "您当前是用此用户登录本系统的，不能删除登录在线状态的用户...", said)
            Assert.Equal(1, Database.Rows("select * from b_users where UserName='新用户乙'").Count)
            Assert.Equal(1, Database.Rows("select * from b_users where UserName='admin'").Count)
        Finally
            SystemLoginName = "admin"
            Drop("新用户乙")
            Ui.Run(Sub() App.Main.Close())
        End Try
    End Sub

    <Fact>
    Public Sub QxsetGrantsAndWithdrawsRightsThatTheMenusObey()
        NewUser("权限用户", "953", "")
        Dim locked As Boolean = False
        Ui.WhenShown(Of qxset)(Sub(f)
                                   ' Opened from UserSet, qxset arrives with the user already
                                   ' chosen and the user box disabled.
                                   locked = Not f.cmbUser.Enabled AndAlso f.cmbUser.SelectedValue.ToString.Trim = "权限用户"
                                   ' Grants every right and saves, before closing.
                                   f.btnAll.PerformClick()
                                   f.btnSave.PerformClick()
                                   f.Close()
                               End Sub)
        Try
            Dim said As String = Ui.Said(Sub()
                                             App.Main.Show()
                                             App.Main.ToolStripMenuItem3.PerformClick()
                                             SelectUser(App.UserSet.dtgView, "权限用户")
                                             App.UserSet.btnQX.PerformClick()
                                         End Sub)
            Assert.Equal("保存完成......", said)
            Assert.True(locked)
            ' Granting all stores 50 rights as 是.
            Assert.Equal(50, Granted("权限用户").Count)
            ' Drops the form reference so the menu opens a fresh qxset.
            Ui.Run(Sub() App.qxset = Nothing)
            ' Reset as in Finally before opening qxset from the menu.
            qxsetUserName = "NO"
            said = Ui.Said(Sub()
                               App.Main.ToolStripMenuItem12.PerformClick()
                               App.qxset.cmbUser.SelectedIndex = App.qxset.cmbUser.FindString("权限用户")
                               ' The default button only fills the list and tells the user to
                               ' save; the save then stores it.
                               App.qxset.btnDefault.PerformClick()
                               App.qxset.btnSave.PerformClick()
                               App.qxset.Close()
                           End Sub)
            Assert.EndsWith("［默认普通权限］只有操作本系统的一般权限，适用普通用户。" & vbCr & vbCr & "请点［保存］存档权限。" & vbLf & "保存完成......", said)
            ' The default set is these 16 rights, compared in ordinal order. Every other right the
            ' user held is withdrawn.
            Assert.Equal({"EditBj", "EditCust", "EditOut", "NewBj", "NewInfCust", "NewLtdCust", "NewLtdCustLinkMan", "NewOut", "NewTel",
                          "PrintBj", "PrintChanBase", "PrintCust", "PrintOut", "PrintTel", "PrintYeWu", "RunTsShow"}, Granted("权限用户").OrderBy(Function(x) x, StringComparer.Ordinal))
            SystemLoginName = "权限用户"
            Ui.Run(Sub()
                       ' NewInfCust is among the defaults, so 新个人客户 opens.
                       App.Main.新个人客户IToolStripMenuItem.PerformClick()
                       Assert.True(App.Individual.Visible)
                       App.Main.ToolStripMenuItem12.PerformClick()
                       ' 权限设置 is not among them, so the menu only shows a status message and opens
                       ' no form.
                       Assert.Equal("您没有［权限设置］的权限......", App.Main.StatMessage.Text)
                       Assert.True(Gone(App.m_qxset))
                   End Sub)
        Finally
            SystemLoginName = "admin"
            ' Reset so later tests open qxset as if from the menu.
            qxsetUserName = "NO"
            Drop("权限用户")
            Ui.Run(Sub()
                       App.qxset = Nothing
                       App.Main.Close()
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub QxsetAndUserSetKeepAdminsRightsLocked()
        Try
            Dim said As String = Ui.Said(Sub()
                                             App.Main.Show()
                                             App.Main.ToolStripMenuItem12.PerformClick()
                                             App.qxset.cmbUser.SelectedIndex = App.qxset.cmbUser.FindString("admin")
                                         End Sub)
            ' Choosing admin brings a message that its rights cannot change.
            Assert.EndsWith("超级用户admin具有全部权限，不能修改......", said)
            Ui.Run(Sub()
                       ' Every right is shown checked, and the list, save and default buttons are
                       ' disabled.
                       Assert.All(App.qxset.lstView.Items.Cast(Of ListViewItem), Sub(i) Assert.True(i.Checked))
                       Assert.False(App.qxset.lstView.Enabled OrElse App.qxset.btnSave.Enabled OrElse App.qxset.btnDefault.Enabled)
                       App.qxset.Close()
                       App.Main.ToolStripMenuItem3.PerformClick()
                       SelectUser(App.UserSet.dtgView, "admin")
                   End Sub)
            ' UserSet refuses the rights button for admin as well.
            Assert.Equal("超级用户：Admin不能更改权限......", Ui.Said(Sub() App.UserSet.btnQX.PerformClick()))
            ' Admin's rights are never stored; only its TsShow option may be.
            Assert.Equal(0, Database.Rows("select * from b_set where UserName='admin' and SystemStr<>'TsShow'").Count)
            Ui.Run(Sub() Assert.True(Gone(App.m_qxset)))
        Finally
            Ui.Run(Sub() App.Main.Close())
        End Try
    End Sub

    <Fact>
    Public Sub MyReadUserSetPassesAdminOverStoredRefusalsButReadsItsReminderOption()
        Dim cls As New sqlset
        Try
            ' A stored 否 for the rights-setting right does not stop admin.
            cls.myWriteUserSet("", "admin", myQx.ElseMang.QxSet.SystemStr, "否", "")
            Assert.True(cls.myReadUserSet("admin", myQx.ElseMang.QxSet.SystemStr))
            cls.myWriteUserSet("", "admin", "TsShow", "是", "")
            ' The reminder option, unlike rights, follows what is stored for admin, 是 or 否.
            Assert.True(cls.myReadUserSet("admin", "TsShow"))
            cls.myWriteUserSet("", "admin", "TsShow", "否", "")
            Assert.False(cls.myReadUserSet("admin", "TsShow"))
        Finally
            ' Removes every admin row written here, the TsShow option included.
            Database.Exec("delete from b_set where UserName='admin'")
        End Try
    End Sub

    <Fact>
    Public Sub WithoutTheirRightsUserSetAndMySetRefuse()
        ' A user with no stored rights, logged in for this test.
        NewUser("无权用户", "954", "")
        SystemLoginName = "无权用户"
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.ToolStripMenuItem3.PerformClick()
                       Dim f As UserSet = App.UserSet
                       f.txtNo.Text = "956"
                       f.txtName.Text = "不该有的"
                       ' Each refused action leaves its reason on Main's status bar.
                       f.btnAdd.PerformClick()
                       Assert.Equal("您没有［新建用户］的权限......", App.Main.StatMessage.Text)
                       SelectUser(f.dtgView, "admin")
                       f.btnDel.PerformClick()
                       Assert.Equal("您没有［删除用户］的权限......", App.Main.StatMessage.Text)
                       f.btnQX.PerformClick()
                       Assert.Equal("您没有［权限设置］的权限......", App.Main.StatMessage.Text)
                       Assert.True(Gone(App.m_qxset))
                       App.Main.ToolStripMenuItem19.PerformClick()
                       ' mySet still opens, but its save button is disabled.
                       Assert.False(App.mySet.btnSave.Enabled)
                       Assert.Equal("您没有［编号自动生成长度设置］的权限......", App.Main.StatMessage.Text)
                   End Sub)
            ' Nothing was added, and admin was not deleted.
            Assert.Equal(0, Database.Rows("select * from b_users where UserName='不该有的'").Count)
            Assert.Equal(1, Database.Rows("select * from b_users where UserName='admin'").Count)
        Finally
            SystemLoginName = "admin"
            Drop("无权用户")
            Ui.Run(Sub() App.Main.Close())
        End Try
    End Sub

    <Fact>
    Public Sub EdituseridChangesTheLoggedInUsersPassword()
        NewUser("改密用户", "957", "old1")
        SystemLoginName = "改密用户"
        Dim shown As String = Nothing
        Ui.WhenShown(Of edituserid)(Sub(f)
                                        ' The form shows the logged-in user's name.
                                        shown = f.txtUsername.Text
                                        f.txtID1.Text = "old1"
                                        f.txtID2.Text = "new2"
                                        f.txtID3.Text = "new2"
                                        f.btnOk.PerformClick()
                                        f.Close()
                                    End Sub)
        Try
            Assert.Equal("保存完成......", Ui.Said(Sub()
                                                   App.Main.Show()
                                                   App.Main.ToolStripMenuItem21.PerformClick()
                                               End Sub))
            Assert.Equal("改密用户", shown)
            ' The stored password is now IDto of the new one, and a log row records the change.
            Assert.Equal(New sqlset().IDto("new2"), Database.Rows("select ID from b_users where UserName='改密用户'")(0)(0).ToString.Trim)
            Assert.Equal(1, Database.Rows("select * from b_SqlLog where 用户名='改密用户' and 操作内容='更改用户密码。'").Count)
        Finally
            SystemLoginName = "admin"
            Drop("改密用户")
            Ui.Run(Sub()
                       App.edituserid = Nothing
                       App.Main.Close()
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub EdituseridRefusesAWrongOldPasswordAndUnequalNewOnes()
        NewUser("改密用户乙", "958", "old1")
        SystemLoginName = "改密用户乙"
        Dim errors As New List(Of String)
        Ui.WhenShown(Of edituserid)(Sub(f)
                                        f.txtID1.Text = "old"
                                        f.txtID2.Text = "new2"
                                        f.txtID3.Text = "new2"
                                        f.btnOk.PerformClick()
                                        ' A wrong old password is reported on the old-password
                                        ' field.
                                        errors.Add(f.ErrPro.GetError(f.txtID1))
                                        f.txtID1.Text = "old1"
                                        ' The old password is now right, but the two new ones
                                        ' differ.
                                        f.txtID3.Text = "new3"
                                        f.btnOk.PerformClick()
                                        errors.Add(f.ErrPro.GetError(f.txtID3))
                                        f.Close()
                                    End Sub)
        Try
            ' Neither refusal shows a message; the errors only sit on the fields.
            Assert.Equal("", Ui.Said(Sub()
                                         App.Main.Show()
                                         App.Main.ToolStripMenuItem21.PerformClick()
                                     End Sub))
            Assert.Equal({"原密码不正确。", "两次输入的新密码不正确"}, errors)
            ' The stored password is unchanged.
            Assert.Equal(New sqlset().IDto("old1"), Database.Rows("select ID from b_users where UserName='改密用户乙'")(0)(0).ToString.Trim)
        Finally
            SystemLoginName = "admin"
            Drop("改密用户乙")
            Ui.Run(Sub()
                       App.edituserid = Nothing
                       App.Main.Close()
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub MySetSavesNumberLengthsThatTheNextStartReads()
        ' The table's rows and the three shared lengths are kept so Finally can restore them.
        Dim kept As DataRowCollection = Database.Rows("select name,long from b_long")
        Dim ltd As Integer = LtdNoLong, user As Integer = UserLong, dept As Integer = bmNoLong
        Dim stored As Integer = CInt(Database.Rows("select long from b_long where name='UserLong'")(0)(0))
        Try
            ' Without a bmNoLong row the form and the start fall back to 2, the only length allowed.
            Database.Exec("delete from b_long where name='bmNoLong'")
            Dim said As String = Ui.Said(Sub()
                                             App.Main.Show()
                                             App.Main.ToolStripMenuItem19.PerformClick()
                                             Assert.Equal(stored, CInt(App.mySet.nUpDown6.Value))
                                             ' Without a bmNoLong row the form shows 2.
                                             Assert.Equal(2, CInt(App.mySet.nUpDown8.Value))
                                             ' nUpDown1 holds LtdNoLong and nUpDown6 UserLong, as
                                             ' the asserts after the save show.
                                             App.mySet.nUpDown1.Value = 7
                                             App.mySet.nUpDown6.Value = 4
                                             App.mySet.btnSave.PerformClick()
                                         End Sub)
            Assert.Equal("保存完成......", said)
            ' Saving updates the shared values at once and the stored row.
            Assert.Equal({7, 4}, {LtdNoLong, UserLong})
            Assert.Equal(4, CInt(Database.Rows("select long from b_long where name='UserLong'")(0)(0)))
            ' After the save the table has 8 rows again, the bmNoLong row included.
            Assert.Equal(8, Database.Rows("select * from b_long").Count)
            ' Set to other values so the start below can only reach 7, 4 and 2 by reading the
            ' table.
            LtdNoLong = 5
            UserLong = 3
            bmNoLong = 0
            Ui.Run(Sub() App.Main.Close())
            ' Removes this machine's syslogin row, keyed by ReadPhysicalDrive, before starting
            ' again.
            Database.Exec("delete from syslogin where expname=@p0", ReadPhysicalDrive().Trim)
            ' Deleted again so the start must fall back to 2 for the department length.
            Database.Exec("delete from b_long where name='bmNoLong'")
            Ui.Run(Sub() App.StartScreen.Show())
            ' Waits up to 60 for the start screen to hand over to a visible login form.
            Ui.Until(Function() App.m_login IsNot Nothing AndAlso App.login.Visible, 60)
            Assert.Equal({7, 4, 2}, {LtdNoLong, UserLong, bmNoLong})
        Finally
            ' Restores the table exactly as it was before the test.
            Database.Exec("delete from b_long")
            For Each row As DataRow In kept
                Database.Exec("insert into b_long (name,long) values (@p0,@p1)", row(0).ToString.Trim, row(1))
            Next
            LtdNoLong = ltd
            UserLong = user
            bmNoLong = dept
            Ui.Run(Sub()
                       If Not Gone(App.m_login) Then App.login.Close()
                       If Not Gone(App.m_Main) Then App.Main.Close()
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub MySetChoosesAPrinterThatPrinterSetHandsToTheReport()
        Dim keys As String() = {"出货单", "电话记录单", "其它"}, names As String() = {"PrinterName", "PaperSize", "PaperSizeRawKind"}
        ' Saved before for the other two groups; the test chooses the printer for 电话记录单 only.
        Dim saved As String() = {"出货打印机", "A5  14.8cm×21.0cm", "11", "", "", "", "其它打印机", "Letter  21.6cm×27.9cm", "1"}
        Dim settings As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\zaltelix\客户管理系统\打印机设置")
        ' Entry i is value names(i Mod 3) of group keys(i \ 3); e.g. i = 4 is PaperSize of 电话记录单.
        ' Values that did not exist come back as Nothing.
        Dim kept As Object() = Enumerable.Range(0, 9).Select(Function(i) settings.CreateSubKey(keys(i \ 3)).GetValue(names(i Mod 3))).ToArray
        For i As Integer = 0 To 8
            settings.CreateSubKey(keys(i \ 3)).SetValue(names(i Mod 3), saved(i))
        Next
        Dim listed As String() = Nothing
        ' The print dialog is shown as a nested, non-public form type of CommonDialog, so the
        ' handler waits for that type.
        Ui.WhenShown(GetType(CommonDialog).GetNestedType("DialogForm", BindingFlags.NonPublic),
                     Sub(f)
                         Dim dialog As PrintDialog = App.mySet.PrintDialog
                         ' The dialog's printer list and OK button are private fields, read by
                         ' reflection.
                         Dim part As Func(Of String, Object) = Function(name) GetType(PrintDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
                         ' Records the printers offered; only one is expected.
                         listed = DirectCast(part("printer_combo"), ComboBox).Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray
                         DirectCast(part("accept_button"), Button).PerformClick()
                     End Sub)
        Try
            Dim said As String = Ui.Said(Sub()
                                             App.Main.Show()
                                             App.Main.ToolStripMenuItem19.PerformClick()
                                             Dim f As mySet = App.mySet
                                             f.TabControl1.SelectedTab = f.TabPage3
                                             f.btnSet2.PerformClick()
                                             ' Choosing the printer fills the name, the paper size
                                             ' with its label, and the raw paper kind for 电话记录单.
                                             Assert.Equal({"stand-in", "A4  21.0cm×29.7cm", "0"}, {f.txtSet4.Text, f.txtSet5.Text, f.txtSet6.Text})
                                             f.btnSave3.PerformClick()
                                             f.Close()
                                         End Sub)
            Assert.Equal("保存完成......", said)
            Assert.Equal({"stand-in"}, listed)
            Ui.Run(Sub()
                       App.Main.ToolStripMenuItem19.PerformClick()
                       ' After a save and reopen, the three groups show their own printers; the
                       ' one chosen for 电话记录单 sits between the other two.
                       Assert.Equal({"出货打印机", "stand-in", "其它打印机"}, {App.mySet.txtSet1.Text, App.mySet.txtSet4.Text, App.mySet.txtSet7.Text})
                   End Sub)
            ' Report kinds map to groups in the same order: outdan to 出货单, TelDan to 电话记录单,
            ' elsedan to 其它.
            Dim kinds As String() = {"outdan", "TelDan", "elsedan"}, printers As String() = {"出货打印机|11", "stand-in|0", "其它打印机|1"}
            For i As Integer = 0 To 2
                Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                Call New sqlset().PrinterSet(report, kinds(i))
                ' PaperSize is compared as the number stored in PaperSizeRawKind: 11, 0 and 1.
                Assert.Equal(printers(i), report.PrintOptions.PrinterName & "|" & CInt(report.PrintOptions.PaperSize))
            Next
        Finally
            For i As Integer = 0 To 8
                ' A value that did not exist before is deleted again; the others get their old
                ' contents back.
                If kept(i) Is Nothing Then settings.CreateSubKey(keys(i \ 3)).DeleteValue(names(i Mod 3), False) Else settings.CreateSubKey(keys(i \ 3)).SetValue(names(i Mod 3), kept(i))
            Next
            Ui.Run(Sub() App.Main.Close())
        End Try
    End Sub
End Class
