''' <summary>The lookup lists under 设置: 客户类型 (CustLui), 行业分类 (HangYe), 地域设置 (Area), 电话回访类型 (telluiSet), 付款方式 (fkfs).</summary>
Public Class LookupTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so Ready runs before every test, but it starts
    ''' the server and sets up the database only on its first call and returns at once after that.
    ''' </summary>
    Public Sub New()
        Database.Ready()
    End Sub

    ''' <summary>Opens Main and one of its 设置 menu items (on the UI thread).</summary>
    Private Sub Open(ByVal item As Func(Of Main, ToolStripMenuItem))
        ' Main is shown first, so its default instance exists and the 設置 menu item is taken from
        ' and clicked on that same live form.
        App.Main.Show()
        item(App.Main).PerformClick()
    End Sub

    ''' <summary>The grid's rows as "cell0|cell1..." trimmed, to look for a row.</summary>
    Private Function Lines(ByVal grid As DataGridView) As List(Of String)
        ' Each row becomes its cells' values, each trimmed, joined by "|". A two-column grid row
        ' reads like "H11|物流11", and a one-column grid row, as in fkfs, is just the name.
        Return (From r As DataGridViewRow In grid.Rows Select String.Join("|", From c As DataGridViewCell In r.Cells Select CStr(c.Value).Trim)).ToList
    End Function

    ''' <summary>Clicks the grid's row whose line (see Lines) is this one, as a user picks a row.</summary>
    Private Sub Pick(ByVal grid As DataGridView, ByVal line As String)
        ' Setting CurrentCell to the first cell of the matching row makes that row current, as a
        ' click would. The line must be in the grid, since IndexOf gives -1 otherwise and the row
        ' lookup throws.
        grid.CurrentCell = grid.Rows(Lines(grid).IndexOf(line)).Cells(0)
    End Sub

    ''' <summary>Types each number and name pair into the form's boxes and presses its save button.</summary>
    Private Sub Enter(ByVal no As TextBox, ByVal name As TextBox, ByVal save As Button, ByVal ParamArray pairs() As String)
        ' Pairs are read two at a time, number then name, so an odd count fails on the last pair.
        ' Each pair gets its own save click, so three pairs give three replies in order.
        For i As Integer = 0 To pairs.Length - 1 Step 2
            no.Text = pairs(i)
            name.Text = pairs(i + 1)
            save.PerformClick()
        Next
    End Sub

    ''' <summary>Removes the values, customers and calls the tests below put in or may have let through.</summary>
    Private Sub Forget()
        ' Clears the fixed numbers and names that the validation, in-use and rights tests seed, so
        ' a run stopped before its clean-up leaves nothing that would block the next one. It runs
        ' both before seeding and in Finally.
        Database.Exec("delete from b_lui where LuiNo in ('K12','K13','K14','K15')")
        Database.Exec("delete from b_HangYe where HangYeNo in ('H12','H13','H14','H15')")
        Database.Exec("delete from b_Area where AreaNo in ('A12','A13','A14','A15')")
        Database.Exec("delete from b_tellui where luiNo in ('T12','T13','T14','T15')")
        Database.Exec("delete from b_fkfs where name in ('现金11','保留方式11')")
        ' The customer and call rows go too, since they are what make the in-use values
        ' undeletable.
        Database.Exec("delete from b_ltd where LtdNo='C1101'")
        Database.Exec("delete from b_Individual where LinkManNo='I1101'")
        Database.Exec("delete from b_tel where CustName='用户公司11'")
    End Sub

    Private Sub CloseMain()
        ' Reads m_Main, the backing field, rather than Main, so a Main that was never made is not
        ' created just to be closed. A hidden or disposed one is left as it is.
        Ui.Run(Sub() If Not Gone(App.m_Main) Then App.Main.Close())
    End Sub

    <Fact>
    Public Sub CustLuiAddsAndDeletesACustomerCategory()
        ' Removes any row with this number or name left by an earlier failed run, so the save is
        ' not refused as a duplicate.
        Database.Exec("delete from b_lui where LuiNo='K11' or LuiName='代理商11'")
        Try
            ' Said clears the recorded message boxes, runs the steps on the UI thread and returns
            ' what was shown, so this checks the single reply to the save click.
            Assert.Equal("保存完成......", Ui.Said(Sub()
                                                  Open(Function(m) m.ToolStripMenuItem6)
                                                  App.CustLui.txtLuiNo.Text = "K11"
                                                  App.CustLui.txtLuiName.Text = "代理商11"
                                                  App.CustLui.Button1.PerformClick()
                                              End Sub))
            ' The row is looked up in the database itself to prove the save reached it, not only
            ' the form's list.
            Assert.Equal(1, Database.Rows("select * from b_lui where LuiNo='K11' and LuiName='代理商11'").Count)
            ' The confirmation box is answered with Ui.Reply, which is Yes unless changed, so the
            ' delete goes ahead and the list must no longer hold the name.
            Assert.Equal("确定要删除客户类别：" & vbCr & vbCr & "代理商11", Ui.Said(Sub()
                                                                           Assert.Contains("代理商11", App.CustLui.ListBox1.Items.Cast(Of String))
                                                                           App.CustLui.ListBox1.SelectedItem = "代理商11"
                                                                           App.CustLui.Button4.PerformClick()
                                                                           Assert.DoesNotContain("代理商11", App.CustLui.ListBox1.Items.Cast(Of String))
                                                                       End Sub))
            Assert.Equal(0, Database.Rows("select * from b_lui where LuiNo='K11'").Count)
        Finally
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub HangYeAddsAndDeletesAnIndustry()
        Database.Exec("delete from b_HangYe where HangYeNo='H11' or HangYeName='物流11'")
        Try
            Assert.Equal("保存完成......", Ui.Said(Sub()
                                                  Open(Function(m) m.ToolStripMenuItem7)
                                                  App.HangYe.txtNo.Text = "H11"
                                                  App.HangYe.txtName.Text = "物流11"
                                                  App.HangYe.Button1.PerformClick()
                                              End Sub))
            Assert.Equal(1, Database.Rows("select * from b_HangYe where HangYeNo='H11' and HangYeName='物流11'").Count)
            Assert.Equal("确定要删除行业名称：" & vbCr & vbCr & "物流11", Ui.Said(Sub()
                                                                         ' Button4 acts on the row that Pick made current.
                                                                         Pick(App.HangYe.DataGridView1, "H11|物流11")
                                                                         App.HangYe.Button4.PerformClick()
                                                                         Assert.DoesNotContain("H11|物流11", Lines(App.HangYe.DataGridView1))
                                                                     End Sub))
            Assert.Equal(0, Database.Rows("select * from b_HangYe where HangYeNo='H11'").Count)
        Finally
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub AreaAddsAndDeletesAnArea()
        Database.Exec("delete from b_Area where AreaNo='A11' or AreaName='华东11'")
        Try
            Assert.Equal("保存完成......", Ui.Said(Sub()
                                                  Open(Function(m) m.ToolStripMenuItem2)
                                                  App.Area.txtNo.Text = "A11"
                                                  App.Area.txtName.Text = "华东11"
                                                  App.Area.Button1.PerformClick()
                                              End Sub))
            Assert.Equal(1, Database.Rows("select * from b_Area where AreaNo='A11' and AreaName='华东11'").Count)
            Assert.Equal("确定要删除区域名称：" & vbCr & vbCr & "华东11", Ui.Said(Sub()
                                                                         Pick(App.Area.DataGridView1, "A11|华东11")
                                                                         App.Area.Button4.PerformClick()
                                                                         Assert.DoesNotContain("A11|华东11", Lines(App.Area.DataGridView1))
                                                                     End Sub))
            Assert.Equal(0, Database.Rows("select * from b_Area where AreaNo='A11'").Count)
        Finally
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub TelluiSetAddsAndDeletesACallType()
        Database.Exec("delete from b_tellui where luiNo='T11' or luiName='售后回访11'")
        Try
            Assert.Equal("保存完成......", Ui.Said(Sub()
                                                  Open(Function(m) m.ToolStripMenuItem1)
                                                  App.telluiSet.txtNo.Text = "T11"
                                                  App.telluiSet.txtName.Text = "售后回访11"
                                                  App.telluiSet.btnSave.PerformClick()
                                              End Sub))
            Assert.Equal(1, Database.Rows("select * from b_tellui where luiNo='T11' and luiName='售后回访11'").Count)
            ' This form's confirmation text does not name the value being deleted.
            Assert.Equal("确定要删除选择的记录吗？......", Ui.Said(Sub()
                                                             Pick(App.telluiSet.dtgView, "T11|售后回访11")
                                                             App.telluiSet.btnDel.PerformClick()
                                                             Assert.DoesNotContain("T11|售后回访11", Lines(App.telluiSet.dtgView))
                                                         End Sub))
            Assert.Equal(0, Database.Rows("select * from b_tellui where luiNo='T11'").Count)
        Finally
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub FkfsAddsPaymentMethodsAndDeletesTheSelectedOnes()
        Dim names() As String = {"月结11", "季结11", "年结11"}
        ' names is a String array, which VB passes as the ParamArray itself, so its three items
        ' become @p0, @p1 and @p2.
        Database.Exec("delete from b_fkfs where name in (@p0,@p1,@p2)", names)
        Try
            ' One save reply is expected per added name, three in all, joined by line feeds as
            ' Said returns them.
            Assert.Equal(String.Join(vbLf, Enumerable.Repeat("保存完成.......", 3)), Ui.Said(Sub()
                Open(Function(m) m.ToolStripMenuItem16)
                For Each name As String In names
                    App.fkfs.txtName.Text = name
                    App.fkfs.btnAdd.PerformClick()
                Next
            End Sub))
            Assert.Equal(3, Database.Rows("select * from b_fkfs where name in (@p0,@p1,@p2)", names).Count)
            Assert.Equal("确定要删除您选择的 2 项记录吗？......", Ui.Said(Sub()
                ' Pick makes 月结11 current and selected. Marking 季结11 selected as well gives two
                ' selected rows, which the confirmation reports as 2.
                Pick(App.fkfs.dtgView, "月结11")
                App.fkfs.dtgView.Rows(Lines(App.fkfs.dtgView).IndexOf("季结11")).Selected = True
                App.fkfs.btnDelete.PerformClick()
                ' Of the three names, exactly one may still be in the grid once the two selected
                ' rows are removed.
                Assert.Equal(1, Lines(App.fkfs.dtgView).Intersect(names).Count)
            End Sub))
            ' Values are trimmed as in Lines, and only 年结11 may remain in the table.
            Assert.Equal({"年结11"}, From r As DataRow In Database.Rows("select name from b_fkfs where name in (@p0,@p1,@p2)", names) Select r(0).ToString.Trim)
        Finally
            ' The clean-up removes all three names again, since 年结11 is still there when the test
            ' passes.
            Database.Exec("delete from b_fkfs where name in (@p0,@p1,@p2)", names)
            CloseMain()
        End Try
    End Sub
    <Fact>
    Public Sub EachListRefusesAnEmptyNameOrATakenNumberOrName()
        ' Forget runs before seeding, so the inserts below do not meet rows left by a run that
        ' stopped before its own clean-up.
        Forget()
        Database.Exec("insert into b_lui (LuiNo,LuiName) values ('K12','经销商11')")
        Database.Exec("insert into b_HangYe (HangYeNo,HangYeName) values ('H12','制造业11')")
        Database.Exec("insert into b_Area (AreaNo,AreaName) values ('A12','华南11')")
        Database.Exec("insert into b_tellui (luiNo,luiName) values ('T12','投诉回访11')")
        Database.Exec("insert into b_fkfs (name) values ('现金11')")
        Try
            ' Each list gets three pairs: a name of one space, a taken number with a new name, and
            ' a new number with a taken name. The replies must come in that order, showing that
            ' each check refuses its case, including a name that is only blank.
            Assert.Equal("请输入类别名称......" & vbLf & "此类别编号已存在......" & vbLf & "此类别名称已存在......", Ui.Said(Sub()
                Open(Function(m) m.ToolStripMenuItem6)
                Enter(App.CustLui.txtLuiNo, App.CustLui.txtLuiName, App.CustLui.Button1, "K13", " ", "K12", "新类型11", "K13", "经销商11")
            End Sub))
            Assert.Equal("请输入行业名称......" & vbLf & "此行业编号已存在......" & vbLf & "此行业名称已存在......", Ui.Said(Sub()
                Open(Function(m) m.ToolStripMenuItem7)
                Enter(App.HangYe.txtNo, App.HangYe.txtName, App.HangYe.Button1, "H13", " ", "H12", "新行业11", "H13", "制造业11")
            End Sub))
            ' Expected texts are compared exactly, spacing included.
            Assert.Equal("请输入区域名称......" & vbLf & "此区域编号已存在......" & vbLf & "此区域名称已存在. .....", Ui.Said(Sub()
                Open(Function(m) m.ToolStripMenuItem2)
                Enter(App.Area.txtNo, App.Area.txtName, App.Area.Button1, "A13", " ", "A12", "新区域11", "A13", "华南11")
            End Sub))
            ' telluiSet and fkfs report through their ErrorProvider, ErrPro, instead of a message
            ' box, so they run under plain Run and the error text is read from the named control.
            Ui.Run(Sub()
                       Open(Function(m) m.ToolStripMenuItem1)
                       Dim types As telluiSet = App.telluiSet
                       ' Each entry holds the number, the name, the name of the control that
                       ' should carry the error, and that error text. Controls(entry(2)) finds the
                       ' control by name among the form's own controls.
                       For Each entry As String() In {New String() {"T13", " ", "txtName", "类型名称不能为空，" & vbCr & "请重新输入..."},
                                                      New String() {"T12", "新回访11", "txtNo", "此类型编号已存在，" & vbCr & "请重新输入..."},
                                                      New String() {"T13", "投诉回访11", "txtName", "此类型名称已存在，" & vbCr & "请重新输入..."}}
                           Enter(types.txtNo, types.txtName, types.btnSave, entry(0), entry(1))
                           Assert.Equal(entry(3), types.ErrPro.GetError(types.Controls(entry(2))))
                       Next
                       Open(Function(m) m.ToolStripMenuItem16)
                       App.fkfs.txtName.Text = "现金11"
                       App.fkfs.btnAdd.PerformClick()
                       Assert.Equal("此付款名称已存在，请重新输入......", App.fkfs.ErrPro.GetError(App.fkfs.txtName))
                   End Sub)
            ' None of the refused values may have been saved, and 现金11 must still be there exactly
            ' once.
            Assert.Equal(0, Database.Rows("select * from b_lui where LuiNo='K13' or LuiName='新类型11'").Count)
            Assert.Equal(0, Database.Rows("select * from b_HangYe where HangYeNo='H13' or HangYeName='新行业11'").Count)
            Assert.Equal(0, Database.Rows("select * from b_Area where AreaNo='A13' or AreaName='新区域11'").Count)
            Assert.Equal(0, Database.Rows("select * from b_tellui where luiNo='T13' or luiName='新回访11'").Count)
            Assert.Equal(1, Database.Rows("select * from b_fkfs where name='现金11'").Count)
        Finally
            Forget()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub ADeleteIsRefusedWhileACustomerOrACallUsesTheValue()
        Forget()
        ' The seeded values are referred to by name, not number: b_ltd's CustLui and CustWay carry
        ' the category and industry, b_Individual's Domain the area, and b_tel's TelLui the call
        ' type.
        Database.Exec("insert into b_lui (LuiNo,LuiName) values ('K14','在用类型11')")
        Database.Exec("insert into b_HangYe (HangYeNo,HangYeName) values ('H14','在用行业11')")
        Database.Exec("insert into b_Area (AreaNo,AreaName) values ('A14','在用区域11')")
        Database.Exec("insert into b_tellui (luiNo,luiName) values ('T14','在用回访11')")
        Database.Exec("insert into b_ltd (LtdNo,LtdName,CustLui,CustWay) values ('C1101','用户公司11','在用类型11','在用行业11')")
        Database.Exec("insert into b_Individual (LinkManNo,LinkManName,Domain) values ('I1101','用户个人11','在用区域11')")
        Database.Exec("insert into b_tel (TelLui,CustName) values ('在用回访11','用户公司11')")
        Try
            Assert.Equal("在公司客户数据库中找到此类型［在用类型11］的客户，不能删除......", Ui.Said(Sub()
                Open(Function(m) m.ToolStripMenuItem6)
                App.CustLui.ListBox1.SelectedItem = "在用类型11"
                App.CustLui.Button4.PerformClick()
            End Sub))
            Assert.Equal("在公司客户数据库中找到此行业［在用行业11］的客户，不能删除......", Ui.Said(Sub()
                Open(Function(m) m.ToolStripMenuItem7)
                Pick(App.HangYe.DataGridView1, "H14|在用行业11")
                App.HangYe.Button4.PerformClick()
            End Sub))
            Assert.Equal("在个人客户数据库中找到此区域［在用区域11］的客户，不能删除......", Ui.Said(Sub()
                Open(Function(m) m.ToolStripMenuItem2)
                Pick(App.Area.DataGridView1, "A14|在用区域11")
                App.Area.Button4.PerformClick()
            End Sub))
            ' telluiSet asks for confirmation before it checks for use, so two messages come back:
            ' the question, then the refusal.
            Assert.Equal("确定要删除选择的记录吗？......" & vbLf & "在电话记录数据库中找到此电话类型［在用回访11］的记录，不能删除......", Ui.Said(Sub()
                Open(Function(m) m.ToolStripMenuItem1)
                Pick(App.telluiSet.dtgView, "T14|在用回访11")
                App.telluiSet.btnDel.PerformClick()
            End Sub))
            ' union all keeps one row per surviving value, so 4 means none of the four in-use
            ' values was deleted.
            Assert.Equal(4, Database.Rows("select LuiNo from b_lui where LuiNo='K14' union all select HangYeNo from b_HangYe where HangYeNo='H14' " &
                                          "union all select AreaNo from b_Area where AreaNo='A14' union all select luiNo from b_tellui where luiNo='T14'").Count)
        Finally
            Forget()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub AUserWithoutTheRightsIsRefusedOnMainsStatusBar()
        Forget()
        Database.Exec("insert into b_HangYe (HangYeNo,HangYeName) values ('H15','保留行业11')")
        Database.Exec("insert into b_fkfs (name) values ('保留方式11')")
        ' clerk12 is left with no rows in b_set, so that login holds none of the rights these
        ' actions ask for.
        Database.Exec("delete from b_set where UserName='clerk12'")
        ' SystemLoginName is program-wide state read by the forms. The Finally puts admin back so
        ' later tests keep their rights.
        SystemLoginName = "clerk12"
        Try
            ' The refusals go to Main's status bar, not a message box, so plain Run is used and
            ' StatMessage is read after each attempt.
            Ui.Run(Sub()
                       Open(Function(m) m.ToolStripMenuItem6)
                       Enter(App.CustLui.txtLuiNo, App.CustLui.txtLuiName, App.CustLui.Button1, "K15", "拒绝类型11")
                       Assert.Equal("您没有［新建客户类型］的权限.......", App.Main.StatMessage.Text)
                       Open(Function(m) m.ToolStripMenuItem7)
                       Pick(App.HangYe.DataGridView1, "H15|保留行业11")
                       App.HangYe.Button4.PerformClick()
                       Assert.Equal("您没有［删除行业］的权限......", App.Main.StatMessage.Text)
                       Open(Function(m) m.ToolStripMenuItem2)
                       Enter(App.Area.txtNo, App.Area.txtName, App.Area.Button1, "A15", "拒绝区域11")
                       Assert.Equal("您没有［新建客户区域］的权限......", App.Main.StatMessage.Text)
                       Open(Function(m) m.ToolStripMenuItem1)
                       Enter(App.telluiSet.txtNo, App.telluiSet.txtName, App.telluiSet.btnSave, "T15", "拒绝回访11")
                       Assert.Equal("您没有［新建电话记录类型］的权限......", App.Main.StatMessage.Text)
                       Open(Function(m) m.ToolStripMenuItem16)
                       Pick(App.fkfs.dtgView, "保留方式11")
                       App.fkfs.btnDelete.PerformClick()
                       Assert.Equal("您没有［删除付款方式］的权限......", App.Main.StatMessage.Text)
                   End Sub)
            Assert.Equal(0, Database.Rows("select * from b_lui where LuiNo='K15'").Count)
            Assert.Equal(0, Database.Rows("select * from b_Area where AreaNo='A15'").Count)
            Assert.Equal(0, Database.Rows("select * from b_tellui where luiNo='T15'").Count)
            ' Both seeded rows that the refused deletes aimed at must still be there, one row
            ' each.
            Assert.Equal(2, Database.Rows("select HangYeNo from b_HangYe where HangYeNo='H15' union all select name from b_fkfs where name='保留方式11'").Count)
        Finally
            SystemLoginName = "admin"
            Forget()
            CloseMain()
        End Try
    End Sub
End Class
