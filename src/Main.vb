' Main is the MDI parent window of the program. Its menu items and toolbar buttons open the other
' forms as child windows inside it, or as modal dialogs for About and edituserid. Many handlers
' first ask myCls.myReadUserSet whether SystemLoginName holds a given myQx permission key, and on
' refusal call TimerStart instead of opening the form. TimerStart and time_Tick share FristRun,
' FristRunTime and imgId: TimerStart puts a message in StatMessage and arms the timer, and each
' tick then flashes that label until forty seconds have passed. Main_Load fills the status bar and
' may open the tracking reminder form at start.
Imports System.Windows.Forms

Public Class Main
    ''' <summary>
    ''' myCls is created when the form is constructed and answers every permission check and the
    ''' help call. Field initializers run in order, so cnnTxt below reads SqlCnnTxt from this same
    ''' instance.
    ''' </summary>
    Dim myCls As New sqlset()
    Dim cnnTxt As String = myCls.SqlCnnTxt
    ''' <summary>
    ''' Deadline for the status-label flashing, kept as "yyyy-MM-dd HH:mm:ss" text. It is empty
    ''' until the first tick after TimerStart fills it.
    ''' </summary>
    Public FristRunTime As String
    ''' <summary>
    ''' Selects the icon for the next tick: "1" gives the red icon, and any other value gives the
    ''' blue one.
    ''' </summary>
    Public imgId As String = "1"
    ''' <summary>
    ''' True means the next tick must compute a fresh deadline. time_Tick clears it once the
    ''' deadline is set, and sets it again when the flashing ends.
    ''' </summary>
    Public FristRun As Boolean = True
    Private m_ChildFormNumber As Integer = 0
    ''' <summary>
    ''' Shows Msg in the status bar and restarts the flashing from scratch. Resetting all three
    ''' fields gives a call made while an earlier message is still flashing its own full forty
    ''' seconds, because the next tick computes a new deadline instead of keeping the old one.
    ''' </summary>
    Sub TimerStart(ByVal Msg As String)
        StatMessage.Text = Msg
        FristRun = True
        imgId = "1"
        FristRunTime = ""
        time.Enabled = True
    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
        ' Visibility follows the menu item's Checked state, so showing or hiding the toolbar needs
        ' no other field.
        Me.ToolStrip.Visible = Me.ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        Me.StatusStrip.Visible = Me.StatusBarToolStripMenuItem.Checked
    End Sub


    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        ' LayoutMdi arranges only the child windows inside Main, not Main itself.
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' Close all child forms of the parent.
        Dim ChildForm As Form
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Application.Exit closes every open form, including the MDI children, and ends the
        ' application's message loop.
        Application.Exit()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        myCls.MyHelp()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' ShowDialog opens About modally, outside the MDI area, and blocks further input to Main
        ' until it is closed.
        About.ShowDialog()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Setting MdiParent before Show makes the form open as a child window inside Main. The
        ' form is used through its default instance, so repeated clicks reach the same object.
        custMang.MdiParent = Me
        custMang.Show()

    End Sub

    Private Sub 退出系统EToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出系统EToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        telluiSet.MdiParent = Me
        telluiSet.Show()

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Area.MdiParent = Me
        Area.Show()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        UserSet.MdiParent = Me
        UserSet.Show()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        bm.MdiParent = Me
        bm.Show()
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        dw.MdiParent = Me
        dw.Show()
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        CustLui.MdiParent = Me
        CustLui.Show()
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        HangYe.MdiParent = Me
        HangYe.Show()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OptionsToolStripMenuItem.Click
        baseMang.MdiParent = Me
        baseMang.Show()
    End Sub

    Private Sub 新产品类别LToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 新产品类别LToolStripMenuItem.Click
        ' Permission gate repeated in the handlers below: myReadUserSet is asked whether
        ' SystemLoginName holds the trimmed key of this myQx entry. On False the status bar
        ' flashes the refusal and the form is never opened.
        If myCls.myReadUserSet(SystemLoginName, myQx.ChanBaseMang.NewChanLui.SystemStr.Trim) = False Then
            TimerStart("您没有［新建产品类别］的权限......")
            Exit Sub
        End If

        LuiBase.MdiParent = Me
        LuiBase.Show()
    End Sub

    Private Sub 新产品IToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 新产品IToolStripMenuItem.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.ChanBaseMang.NewChanBase.SystemStr.Trim) = False Then
            TimerStart("您没有［新建产品信息］的权限......")
            Exit Sub
        End If

        NewBase.MdiParent = Me
        NewBase.Show()
    End Sub

    Private Sub 客户管理MToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 客户管理MToolStripMenuItem.Click
        custMang.MdiParent = Me
        custMang.Show()
    End Sub

    Private Sub 新公司客户LToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 新公司客户LToolStripMenuItem.Click
        ' Customer entries use keys from myQx.CustMang but follow the same gate as the product
        ' entries.
        If myCls.myReadUserSet(SystemLoginName, myQx.CustMang.NewLtdCust.SystemStr.Trim) = False Then
            TimerStart("您没有［新建公司客户］的权限......")
            Exit Sub
        End If

        AddLtd.MdiParent = Me
        AddLtd.Show()
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem9.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.CustMang.NewLtdCustLinkMan.SystemStr.Trim) = False Then
            TimerStart("您没有［新建公司客户联系人］的权限......")
            Exit Sub
        End If
        linkman.MdiParent = Me
        linkman.Show()
    End Sub

    Private Sub 新个人客户IToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 新个人客户IToolStripMenuItem.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.CustMang.NewInfCust.SystemStr.Trim) = False Then
            TimerStart("您没有［新建个人客户］的权限......")
            Exit Sub
        End If
        Individual.MdiParent = Me
        Individual.Show()
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem10.Click
        ' Viewing the log is gated the same way, with the key from myQx.LogMang.
        If myCls.myReadUserSet(SystemLoginName, myQx.LogMang.ReadLog.SystemStr.Trim) = False Then
            TimerStart("您没有［日志查看］的权限......")
            Exit Sub
        End If
        ViewLog.MdiParent = Me
        ViewLog.Show()
    End Sub


    Private Sub 出货单据CToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 出货单据CToolStripMenuItem.Click
        ' The brackets are needed because Out is a Visual Basic keyword; [out] names the object
        ' called out.
        [out].MdiParent = Me
        [out].Show()
    End Sub



    Private Sub ToolStripMenuItem12_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem12.Click
        ' The same gate written the other way round: the form opens only on True, and otherwise
        ' the refusal message flashes.
        If myCls.myReadUserSet(SystemLoginName, myQx.ElseMang.QxSet.SystemStr.Trim) = True Then
            qxset.MdiParent = Me
            qxset.Show()
        Else
            TimerStart("您没有［权限设置］的权限......")
        End If
    End Sub

    Private Sub ToolStripMenuItem13_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem13.Click
        pepinf.MdiParent = Me
        pepinf.Show()
    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem14.Click
        yewubrow.MdiParent = Me
        yewubrow.Show()
    End Sub

    Private Sub 新电话记录tToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 新电话记录tToolStripMenuItem.Click
        TelUse.MdiParent = Me
        TelUse.Show()
    End Sub

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Closes the login window if the login reference is set, so only Main remains once it has
        ' loaded.
        If Not login Is Nothing Then
            login.Close()
        End If
        ' Trailing spaces pad each status label so that neighbouring labels do not run together.
        Stat1.Text = Stat1.Text & "   "
        StatBM.Text = "当前部门：" & SystemBM.ToString.Trim & "   "
        StatUser.Text = "当前用户：" & SystemLoginName.ToString.Trim & "   "

        ' Two checks run in sequence. The user's own "TsShow" setting decides whether the reminder
        ' form should open at start, and only then does the RunTsShow permission decide whether it
        ' may. When the setting is off, nothing opens and no message is shown.
        If myCls.myReadUserSet(SystemLoginName, "TsShow") = True Then
            If myCls.myReadUserSet(SystemLoginName, myQx.ElseMang.RunTsShow.SystemStr) = True Then
                tsShow.MdiParent = Me
                tsShow.Show()
            Else
                TimerStart("您没有运行［跟踪提醒］的权限......")
            End If
        End If

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.ShowDialog()
    End Sub


    Private Sub 电话记录管理SToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 电话记录管理SToolStripMenuItem.Click
        telmang.MdiParent = Me
        telmang.Show()
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem15.Click
        outmang.MdiParent = Me
        outmang.Show()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        baseMang.MdiParent = Me
        baseMang.Show()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        yewubrow.MdiParent = Me
        yewubrow.Show()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        outmang.MdiParent = Me
        outmang.Show()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        telmang.MdiParent = Me
        telmang.Show()
    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem16.Click
        fkfs.MdiParent = Me
        fkfs.Show()
    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem18.Click
        bj.MdiParent = Me
        bj.Show()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Reuses the menu handler, so the button and the menu item open bjmang in the same way.
        ToolStripMenuItem17_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem17_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem17.Click
        bjmang.MdiParent = Me
        bjmang.Show()
    End Sub

    Private Sub ToolStripMenuItem19_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem19.Click
        mySet.MdiParent = Me
        mySet.Show()
    End Sub

    Private Sub 跟踪提醒JToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 跟踪提醒JToolStripMenuItem.Click
        ' Uses the same permission as the start-up check in Main_Load but skips the "TsShow"
        ' setting, so opening the form from the menu works whatever that setting is.
        If myCls.myReadUserSet(SystemLoginName, myQx.ElseMang.RunTsShow.SystemStr) = True Then
            tsShow.MdiParent = Me
            tsShow.Show()
        Else
            TimerStart("您没有运行［跟踪提醒］的权限......")
        End If
    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem20.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.ElseMang.MyLtdSet.SystemStr.Trim) = False Then
            TimerStart("您没有［公司信息设置］的权限......")
            Exit Sub
        End If
        myLtdset.MdiParent = Me
        myLtdset.Show()
    End Sub

    Private Sub time_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles time.Tick
        ' The icons are read from the ico folder under the startup path on every tick. A missing
        ' or unreadable file throws, and the catch stops the timer and shows its message once
        ' instead of letting the exception leave the tick.
        Try
            ' The fixed-width, zero-padded format makes text order match time order, which the
            ' comparison below relies on.
            Dim Ntime As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
            If FristRun = True Then
                ' The deadline is set on the first tick after TimerStart. For example, a first
                ' tick at 10:15:20 stores a deadline of 10:16:00, and later ticks keep flashing
                ' until the current text passes it.
                FristRunTime = DateTime.Now.AddSeconds(40).ToString("yyyy-MM-dd HH:mm:ss")
                FristRun = False
            End If
            ' The two timestamps are compared as text. Equal strings do not count as past, so the
            ' flashing ends on the first tick whose second is later than the deadline.
            If Ntime > FristRunTime Then
                ' Ends the flashing: FristRun is set back for the next call, the label returns to
                ' the black default text and icon, and the timer stops.
                FristRun = True
                StatMessage.Image = System.Drawing.Image.FromFile(IO.Path.Combine(Application.StartupPath, "ico", "b112.gif"))
                StatMessage.ForeColor = Color.Black
                time.Enabled = False
                StatMessage.Text = "状态信息..."
            Else
                ' Alternates two icons and two colours on successive ticks, using imgId as the
                ' toggle.
                If imgId = "1" Then
                    StatMessage.Image = System.Drawing.Image.FromFile(IO.Path.Combine(Application.StartupPath, "ico", "b91.gif"))
                    StatMessage.ForeColor = Color.Red
                    ' Through the language's implicit conversion, the integer is stored as the
                    ' text "2", so the next tick takes the Else branch. Likewise, 1 below becomes
                    ' "1" and brings back the red icon.
                    imgId = 2
                Else
                    StatMessage.Image = System.Drawing.Image.FromFile(IO.Path.Combine(Application.StartupPath, "ico", "b112.gif"))
                    StatMessage.ForeColor = Color.Blue
                    imgId = 1
                End If
            End If
        Catch ex As Exception
            time.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Information, "系统提示")
        End Try
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ContentsToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripMenuItem21_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem21.Click
        ' ShowDialog keeps edituserid modal over Main until it is closed.
        edituserid.ShowDialog()
    End Sub
End Class
