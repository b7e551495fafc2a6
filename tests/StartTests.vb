''' <summary>The start: splash, trial check, login, Main, and the rules they rest on.</summary>
Public Class StartTests
    ''' <summary>
    ''' The trial counter in syslogin is keyed by this drive string, so each test works on this
    ''' machine's own row.
    ''' </summary>
    Private ReadOnly machine As String

    Public Sub New()
        Database.Ready()
        machine = ReadPhysicalDrive().Trim
    End Sub

    Private Function Starts() As String
        ' Reads the stored start count for this machine; the row must already exist, or indexing
        ' row 0 fails.
        Return Database.Rows("select expt from syslogin where expname=@p0", machine)(0)(0).ToString.Trim
    End Function

    <Fact>
    Public Sub AFirstStartPassesTheTrialAndReachesLogin()
        ' With no row for this machine, the start counts as the first.
        Database.Exec("delete from syslogin where expname=@p0", machine)
        Ui.Run(Sub() App.StartScreen.Show())
        Ui.Until(Function() App.m_login IsNot Nothing AndAlso App.login.Visible, 60)
        ' The first start creates the row with a count of 1.
        Assert.Equal("1", Starts())
        Ui.Run(Sub()
                   Assert.True(Gone(App.m_StartScreen))
                   App.login.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub TheSplashIsDrawnBeforeItWaits()
        Database.Exec("delete from syslogin where expname=@p0", machine)
        Dim drawn As Boolean = False
        Ui.Run(Sub()
                   ' The handler records a paint only while the splash is visible, and OrElse
                   ' keeps true once set, so later paints cannot clear it.
                   AddHandler App.StartScreen.LB4.Paint, Sub() drawn = drawn OrElse App.StartScreen.Visible
                   App.StartScreen.Show()
               End Sub)
        Ui.Until(Function() App.m_login IsNot Nothing AndAlso App.login.Visible, 60)
        Ui.Run(Sub() App.login.Close())
        Assert.True(drawn)
    End Sub

    <Fact>
    Public Sub AMouseClickIntoTheUserBoxListsTheUsers()
        Ui.Run(Sub()
                   App.login.Show()
                   App.login.cmbBM.Focus()
                   ' A press of the mouse button goes to the window under the pointer: the user box or the text box in it.
                   Dim box As Control = If(GetType(ComboBox).GetField("textbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(App.login.cmbUserName), App.login.cmbUserName)
                   ' &H201 is the Windows left-button-down message; wParam 1 marks the left button
                   ' held, and lParam packs x=3 in the low word and y=3 in the high word (3 +
                   ' 3*65536).
                   Dim press As Message = Message.Create(box.Handle, &H201, New IntPtr(1), New IntPtr(3 + 3 * 65536))
                   ' WndProc is protected, so it is invoked through reflection to handle the press
                   ' at once, without a real mouse.
                   GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {press})
                   ' The list is closed again so the form can close; the click is expected to have
                   ' filled the box with admin.
                   App.login.cmbUserName.DroppedDown = False
                   Assert.Equal("admin", App.login.cmbUserName.Text)
                   App.login.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub PastThreeHundredStartsRegOpensAndRefusesAWrongCode()
        Database.Exec("delete from syslogin where expname=@p0", machine)
        ' A count of 301 is past the limit, so the start must open reg.
        Database.Exec("insert into syslogin (expname,expt,explogin,exptohdd) values (@p0,'301','','')", machine)
        Dim code As String = Nothing, refusal As String = Nothing
        ' The handler is registered before the start screen shows, because reg opens while the
        ' start sequence runs; it enters a wrong code, keeps the refusal and closes reg.
        Ui.WhenShown(Of reg)(Sub(f)
                                 code = f.txtID.Text
                                 f.txtRegID.Text = "12345678"
                                 f.btnOK.PerformClick()
                                 refusal = f.ErrPro.GetError(f.txtRegID)
                                 f.Close()
                             End Sub)
        Ui.Run(Sub() App.StartScreen.Show())
        Ui.Until(Function() refusal IsNot Nothing AndAlso Gone(App.m_StartScreen), 60)
        ' The machine code on reg ends with this drive string.
        Assert.EndsWith(machine, code)
        Assert.Equal("注册码不对，请注意大小写、输入法的全角、半角状态......", refusal)
        ' A refused code ends the start without reaching login.
        Assert.True(Gone(App.m_login))
        ' A refused start still counts, taking 301 to 302.
        Assert.Equal("302", Starts())
    End Sub

    <Fact>
    Public Sub TryIDCountsStartsAndRefusesPastItsLimits()
        Dim cls As New sqlset
        ' A fresh GUID name gives a syslogin row of its own, so this machine's real counter is not
        ' touched.
        Dim other As String = "test-" & Guid.NewGuid().ToString("N")
        Assert.True(cls.TryID(other))
        Assert.Equal("1", Database.Rows("select expt from syslogin where expname=@p0", other)(0)(0).ToString.Trim)
        ' 301 starts are past the limit, so TryID returns False.
        Database.Exec("update syslogin set expt='301' where expname=@p0", other)
        Assert.False(cls.TryID(other))
        ' With only 5 starts, the 101 extra customers added to b_ltd make TryID refuse; once they
        ' are deleted it passes again, so the customer count is a second limit.
        Database.Exec("update syslogin set expt='5' where expname=@p0", other)
        For i As Integer = 1 To 101
            Database.Exec("insert into b_ltd (LtdNo,LtdName) values (@p0,@p1)", "T" & i, "试用客户" & i)
        Next
        Try
            Assert.False(cls.TryID(other))
        Finally
            Database.Exec("delete from b_ltd where LtdName like '试用客户%'")
        End Try
        Assert.True(cls.TryID(other))
    End Sub

    <Fact>
    Public Sub LoginChecksThePasswordThenOpensMain()
        Database.Exec("delete from b_bm where BmName='登录测试部'")
        Database.Exec("insert into b_bm (BmNo,BmName) values ('71','登录测试部')")
        Dim bm As String = SystemBM, bmNo As String = SystemBMNO
        Ui.Run(Sub()
                   App.login.Show()
                   ' The department is chosen by its name; after login SystemBMNO must equal its
                   ' BmNo 71.
                   App.login.cmbBM.SelectedIndex = App.login.cmbBM.FindString("登录测试部")
                   App.login.cmbBM.Focus()
                   ' Focus moves from the department box to the password box before typing, as a
                   ' user would.
                   App.login.txtID.Focus()
                   App.login.txtID.Text = "wrong"
                   App.login.btnLogin.PerformClick()
                   ' A wrong password is reported on the password box and Main stays closed.
                   Assert.Equal("输入的密码不正确......" & vbCr & "请重新输入。", App.login.errpro.GetError(App.login.txtID))
                   Assert.True(Gone(App.m_Main))
                   App.login.txtID.Text = ""
                   ' In this database, admin logs in with an empty password.
                   App.login.btnLogin.PerformClick()
               End Sub)
        Ui.Run(Sub()
                   Assert.True(App.Main.Visible)
                   Assert.True(Gone(App.m_login))
                   ' The status texts end with three spaces.
                   Assert.Equal("当前部门：登录测试部   ", App.Main.StatBM.Text)
                   Assert.Equal("当前用户：admin   ", App.Main.StatUser.Text)
                   App.Main.Close()
               End Sub)
        Assert.Equal("71", SystemBMNO)
        ' The current department and number are put back for later tests.
        SystemBM = bm
        SystemBMNO = bmNo
        Database.Exec("delete from b_bm where BmName='登录测试部'")
    End Sub

    <Fact>
    Public Sub AMenuObeysTheRightGrantedInQxset()
        Database.Exec("delete from b_users where UserName='gate'")
        Database.Exec("delete from b_set where UserName='gate'")
        ' The password is stored as IDto of an empty string, and the user has no b_set rows, so
        ' the log menu starts refused.
        Database.Exec("insert into b_users (UserNo,UserName,ID,BmName) values ('901','gate',@p0,'示例软件开发部')", New sqlset().IDto(""))
        Try
            SystemLoginName = "gate"
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.ToolStripMenuItem10.PerformClick()
                       Assert.Equal("您没有［日志查看］的权限......", App.Main.StatMessage.Text)
                       Assert.True(Gone(App.m_ViewLog))
                       Dim rights As New qxset
                       rights.Show()
                       rights.cmbUser.SelectedIndex = rights.cmbUser.FindString("gate")
                       ' The right is chosen by its index in the list and saved for gate.
                       rights.lstView.Items(myQx.LogMang.ReadLog.SystemStr).Checked = True
                       rights.btnSave.PerformClick()
                       rights.Close()
                       ' The same Main instance now opens ViewLog, so rights are read when the
                       ' menu is clicked, not when Main opens.
                       App.Main.ToolStripMenuItem10.PerformClick()
                       Assert.True(App.ViewLog.Visible)
                   End Sub)
        Finally
            SystemLoginName = "admin"
            Ui.Run(Sub() App.Main.Close())
        End Try
    End Sub

    <Fact>
    Public Sub IDtoIsHowLoginStoresAPassword()
        Dim cls As New sqlset
        ' IDto gives 3 times 67 for an empty password, which is 201.
        Assert.Equal("201", cls.IDto(""))
        ' For "ab": (97 + 98 + 3) * 67 = 198 * 67 = 13266; the sum of character codes is used, so
        ' case changes the result.
        Assert.Equal(((Asc("a") + Asc("b") + 3) * 67).ToString, cls.IDto("ab"))
        Assert.NotEqual(cls.IDto("ab"), cls.IDto("AB"))
    End Sub

    <Fact>
    Public Sub YmbWritesTheAmountInCapitalWords()
        Dim words As New ymb
        ' The result ends in 整 only when there are no fen, as with 1005 and 0.5.
        Assert.Equal("壹佰贰拾叁元肆角伍分", words.getymb(123.45))
        Assert.Equal("壹仟零伍元整", words.getymb(1005))
        ' Below one yuan, 零元 still leads.
        Assert.Equal("零元伍角整", words.getymb(0.5))
        ' A zero jiao between yuan and fen is written as 零.
        Assert.Equal("壹拾元零伍分", words.getymb(10.05))
        Assert.Equal("负贰元整", words.getymb(-2))
        ' A run of zeros between the 亿 and 万 sections is written as a single 零, as with 100300000
        ' and 100001000.
        Assert.Equal("壹亿零叁拾万元整", words.getymb(100300000))
        Assert.Equal("壹亿零壹仟元整", words.getymb(100001000))
    End Sub
End Class
