Imports Tests.Documents

''' <summary>Shipment slips: 出货单据 (out), its recall, void and print, and 出货销售管理 (outmang).</summary>
Public Class ShipmentTests
    Implements IDisposable
    ''' <summary>
    ''' This is the department whose code is 81; every slip it saves gets a number that begins with
    ''' that code, as the AsDept calls pairing it with "81" check.
    ''' </summary>
    Private Const Dept As String = "出货一部"

    Public Sub New()
        ' Dispose runs first to clear rows an earlier run may have left, so the inserts below
        ' never meet existing keys; xUnit builds a new instance per test and disposes it
        ' afterwards, so each test starts from the same seed.
        Database.Ready()
        Dispose()
        Database.Exec("insert into b_bm (BmNo,BmName) values ('81','出货一部'),('82','出货二部')")
        ' Two staff belong to 出货一部 and one belongs to 出货二部, so the list can be filtered by
        ' department and by salesperson separately.
        Database.Exec("insert into b_yewu (ywNo,ywName,bmName) values ('811','张发货','出货一部'),('812','钱发货','出货一部'),('813','孙发货','出货二部')")
        ' 81001 and 81002 are companies; 81003 is the only individual and is reached through the
        ' 个人客户 category.
        Database.Exec("insert into b_ltd (LtdNo,LtdName) values ('81001','大河建材公司'),('81002','小溪五金店')")
        Database.Exec("insert into b_individual (LinkManNo,LinkManName) values ('81003','刘个人')")
        Database.Exec("insert into b_luibase (LuiNO,LuiName) values ('81001','出货测试类')")
        ' Both products share one category but differ in unit (吨, 条), so a line's unit shows which
        ' product landed in it.
        Database.Exec("insert into b_chanbase (ChanNO,ChanName,DW,luiname) values ('81101','水泥','吨','出货测试类'),('81102','钢筋','条','出货测试类')")
    End Sub

    ''' <summary>Removes this class's departments, staff, customers, products and slips, which other tests' numbering would count.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Database.Exec("delete from b_bm where BmName in ('出货一部','出货二部')")
        Database.Exec("delete from b_yewu where ywNo in ('811','812','813')")
        Database.Exec("delete from b_ltd where LtdNo in ('81001','81002')")
        Database.Exec("delete from b_individual where LinkManNo='81003'")
        Database.Exec("delete from b_luibase where LuiNO='81001'")
        Database.Exec("delete from b_chanbase where ChanNO in ('81101','81102')")
        ' Slips are removed by shipping department, not by number, so numbers the tests never
        ' learn also go, including the row inserted by hand.
        Database.Exec("delete from b_out where 发货单位 in ('出货一部','出货二部')")
    End Sub

    ''' <summary>Opens 出货单据 from Main's menu.</summary>
    Private Shared Sub OpenOut()
        ' Main is shown before its menu item is clicked; after this, App.out is the slip window
        ' that every helper and test below drives.
        Ui.Run(Sub()
                   App.Main.Show()
                   App.Main.出货单据CToolStripMenuItem.PerformClick()
               End Sub)
    End Sub

    ''' <summary>Starts a new slip in the open out, fills one line as a user types it, saves it and returns its number.</summary>
    Private Shared Function SaveSlip(ByVal custNo As String, ByVal product As String, ByVal qty As String, ByVal price As String, ByVal day As Date, ByVal seller As String, ByVal payment As String) As String
        Dim no As String = Nothing
        Dim said As String = Ui.Said(Sub()
                                         Dim f As out = App.out
                                         f.ToolStripButton1.PerformClick()
                                         ' Focus goes to the customer number box first and then to
                                         ' the grid, so the box is left after its text is set, the
                                         ' way a user would leave it.
                                         f.txtCustNO.Focus()
                                         f.txtCustNO.Text = custNo
                                         f.dtgView.Focus()
                                         ' The columns used are 0 for the product number, 3 for
                                         ' the quantity and 4 for the unit price; the amount in
                                         ' column 5 follows as quantity × price.
                                         Type(f.dtgView, 0, 0, product)
                                         Type(f.dtgView, 0, 3, qty)
                                         Type(f.dtgView, 0, 4, price)
                                         f.cmbFCFS.Text = payment
                                         f.cmbZhaiYao.Text = "销售出货"
                                         f.cmbYeWu.Text = seller
                                         f.cmbShouHuoRen.Text = "周收货"
                                         f.dtp1.Value = day
                                         ' The number is read before the save click, so the caller
                                         ' gets the number the saved slip carries.
                                         no = f.txtNO.Text
                                         f.ToolStripButton4.PerformClick()
                                     End Sub)
        ' Any other message, such as the list of missing items, fails the helper at once rather
        ' than in a later assertion.
        Assert.Equal("保存完成......", said)
        Return no
    End Function

    ''' <summary>Runs 查询 in outmang and returns the listed numbers.</summary>
    Private Shared Function Listed(ByVal m As outmang) As String
        m.ToolStripButton3.PerformClick()
        ' Shown gives the first column's numbers joined by commas, or an empty string when nothing
        ' is listed.
        Return Shown(m.dtgView1)
    End Function

    Private Shared Sub Pick(ByVal m As outmang, ByVal no As String)
        ' Cell values are trimmed before comparing; First throws if the number is not listed,
        ' which fails the test.
        m.dtgView1.CurrentCell = m.dtgView1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value.ToString.Trim = no).Cells(0)
    End Sub

    <Fact>
    Public Sub ANewSlipIsSavedWithItsCustomerLinesTotalAndPaymentMethod()
        AsDept(Dept, "81",
               Sub()
                   OpenOut()
                   ' This handler runs when ToolStripButton11 is clicked further down: it searches
                   ' products by the name 钢筋 and selects the hit, 81102.
                   Ui.WhenShown(Of selebase)(Sub(f)
                                                 f.txtName.Text = "钢筋"
                                                 f.btnSeek.PerformClick()
                                                 f.btnSelect.PerformClick()
                                             End Sub)
                   Dim said As String = Ui.Said(
                       Sub()
                           Dim f As out = App.out
                           ' With no earlier slip for department 81, the number is the code
                           ' followed by eight zeros.
                           Assert.Equal("8100000000", f.txtNO.Text)
                           ' Choosing 个人客户 makes the name box look among individuals, so leaving
                           ' it with 刘个人 fills in the number 81003.
                           f.cmbLui.SelectedIndex = f.cmbLui.FindString("个人客户")
                           f.txtCustName.Focus()
                           f.txtCustName.Text = "刘个人"
                           f.dtgView.Focus()
                           Assert.Equal("81003", f.txtCustNO.Text)
                           ' Here the product is typed by name into column 1, and the line
                           ' resolves to 81101 with unit 吨.
                           Type(f.dtgView, 0, 1, "水泥")
                           Type(f.dtgView, 0, 3, "2.5")
                           ' Amount = 2.5 × 300 = 750, which is checked in column 5 below.
                           Type(f.dtgView, 0, 4, "300")
                           f.ToolStripButton2.PerformClick()
                           ' ToolStripButton2 adds a second line; the current cell moves to it so
                           ' the picker fills row 1.
                           f.dtgView.CurrentCell = f.dtgView.Rows(1).Cells(0)
                           f.ToolStripButton11.PerformClick()
                           Type(f.dtgView, 1, 3, "10")
                           ' Typing the amount instead of the price works backwards: 455 / 10 =
                           ' 45.5 lands in the price column.
                           Type(f.dtgView, 1, 5, "455")
                           Assert.Equal("81101 吨 750", f.dtgView.Rows(0).Cells(0).Value & " " & f.dtgView.Rows(0).Cells(2).Value & " " & f.dtgView.Rows(0).Cells(5).Value)
                           Assert.Equal("81102 钢筋 45.5", f.dtgView.Rows(1).Cells(0).Value & " " & f.dtgView.Rows(1).Cells(1).Value & " " & f.dtgView.Rows(1).Cells(4).Value)
                           ' The total is the sum of both line amounts, 750 + 455 = 1205, shown in
                           ' currency format.
                           Assert.Equal(1205.0.ToString("c"), f.txtJE.Text)
                           f.cmbFCFS.SelectedIndex = f.cmbFCFS.FindString("月结30天")
                           f.cmbZhaiYao.SelectedIndex = 0
                           f.cmbYeWu.SelectedIndex = f.cmbYeWu.FindString("钱发货")
                           f.cmbShouHuoRen.Text = "周收货"
                           f.ToolStripButton4.PerformClick()
                       End Sub)
                   Assert.Equal("保存完成......", said)
                   ' Each line is its own row in b_out, ordered by 编号 so that row 0 is the first
                   ' line; the header fields are stored on the line rows as well, as the check on
                   ' the second row shows.
                   Dim rows As DataRowCollection = Database.Rows("select * from b_out where 单号='8100000000' order by 编号")
                   Assert.Equal(2, rows.Count)
                   Assert.Equal("个人客户|81003|刘个人|销售出货|月结30天|出货一部|钱发货|周收货",
                                String.Join("|", {"客户类别", "客户编号", "收货单位", "出库性质", "收款方式", "发货单位", "发货人", "收货人"}.Select(Function(c) rows(1)(c).ToString.Trim)))
                   Assert.Equal({750D, 455D}, {CDec(rows(0)("金额")), CDec(rows(1)("金额"))})
               End Sub)
    End Sub

    <Fact>
    Public Sub NumbersKeepTheDepartmentCodeAndTheSaveListsWhatIsMissing()
        AsDept("出货二部", "82",
               Sub()
                   OpenOut()
                   Dim said As String = Ui.Said(Sub()
                                                    Assert.Equal("8200000000", App.out.txtNO.Text)
                                                    ' Saving an empty slip names every missing field in
                                                    ' one message, each item ending in ；and vbCr,
                                                    ' followed by the rule of at least one line.
                                                    App.out.ToolStripButton4.PerformClick()
                                                End Sub)
                   Assert.Equal("不能完成保存操作，有以下项目不完整：" & vbCr & vbCr & "客户编号没有输入；" & vbCr & "客户名称没有输入；" & vbCr & "付款方式没有选择；" & vbCr &
                                "出货性质没有选择；" & vbCr & "发货人没有输入；" & vbCr & "收货人没有输入；" & vbCr & "当前有０行出货记录，至少要有１行出货记录；" & vbCr, said)
                   ' A stored slip numbered 8200000999 makes the next new number 8200000999 + 1 =
                   ' 8200001000, so numbering follows the department's largest stored number, not
                   ' a count.
                   Database.Exec("insert into b_out (单号,发货单位,日期,数量,单价,金额) values ('8200000999','出货二部','2031-01-01',1,1,1)")
                   Ui.Run(Sub()
                              App.out.ToolStripButton1.PerformClick()
                              Assert.Equal("8200001000", App.out.txtNO.Text)
                              ' A number carrying another department's code is accepted in the box
                              ' but refused on save.
                              App.out.txtNO.Text = "8100001000"
                          End Sub)
                   Assert.Contains("单号的前两位必需为：82；", Ui.Said(Sub() App.out.ToolStripButton4.PerformClick()))
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedSlipsAreRecalledFoundReplacedAndVoided()
        AsDept(Dept, "81",
               Sub()
                   OpenOut()
                   ' b is dated a day after a but saved first, so it gets the lower number.
                   Dim b As String = SaveSlip("81001", "81101", "2", "100", New Date(2031, 7, 2), "张发货", "现金")
                   Dim a As String = SaveSlip("81001", "81102", "3", "10", New Date(2031, 7, 1), "钱发货", "周结")
                   Ui.Run(Sub() Shut(App.out))
                   OpenOut()
                   Dim shown As New List(Of String)
                   Dim said As String = Ui.Said(Sub()
                                                    ' ToolStripButton5 goes to the first slip and
                                                    ' ToolStripButton6 to the last; a coming first shows
                                                    ' that recall orders by date, not by number or save
                                                    ' order. The amounts are 3 × 10 = 30 and 2 × 100 =
                                                    ' 200.
                                                    For Each button As ToolStripItem In {App.out.ToolStripButton5, App.out.ToolStripButton6}
                                                        button.PerformClick()
                                                        shown.Add(App.out.txtNO.Text & " " & App.out.cmbFCFS.Text & " " & App.out.txtJE.Text)
                                                    Next
                                                End Sub)
                   Assert.Equal({a & " 周结 " & 30.0.ToString("c"), b & " 现金 " & 200.0.ToString("c")}, shown)
                   ' Each move to an end also says so, giving one message per click.
                   Assert.Equal("已到第一张单据......" & vbLf & "已到最后一张单据......", said)

                   Dim refusal As String = Nothing, link As SqlClient.SqlConnection = Nothing
                   Ui.WhenShown(Of gotodan)(Sub(g)
                                                ' A number with code 82 is refused through the
                                                ' dialog's error provider, and the dialog stays open
                                                ' for the second try with a.
                                                g.txtDanNO.Text = "8200000000"
                                                g.btnOK.PerformClick()
                                                refusal = g.ErrPro.GetError(g.txtDanNO)
                                                g.txtDanNO.Text = a
                                                g.btnOK.PerformClick()
                                                ' The private connection field is read by reflection
                                                ' so that its state can be checked after the dialog
                                                ' is done.
                                                link = CType(GetType(gotodan).GetField("objSqlcnn", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(g), SqlClient.SqlConnection)
                                            End Sub)
                   ' ToolStripButton7 opens gotodan; the handler above runs inside this click and
                   ' loads a into the slip window.
                   Ui.Run(Sub() App.out.ToolStripButton7.PerformClick())
                   Assert.Equal("单据号的前两位要为：81", refusal)
                   ' The look-up gives its connection back once it is done.
                   Assert.Equal(ConnectionState.Closed, link.State)
                   ' A replace whose line can't be stored leaves the slip as it was.
                   Ui.Said(Sub()
                               ' The line amount becomes 100000000 × 10 = 1000000000; Ui.Said
                               ' takes whatever message the failed save shows, and only the stored
                               ' amount is checked.
                               Type(App.out.dtgView, 0, 3, "100000000")
                               App.out.ToolStripButton4.PerformClick()
                           End Sub)
                   Assert.Equal(30D, CDec(Database.Rows("select 金额 from b_out where 单号=@p0", a)(0)(0)))
                   said = Ui.Said(Sub()
                                      ' After the failed save, the window still holds slip a.
                                      Assert.Equal(a, App.out.txtNO.Text)
                                      ' The amount becomes 4 × 10 = 40; saving under a number
                                      ' already stored asks whether to replace it, and the replace
                                      ' goes ahead.
                                      Type(App.out.dtgView, 0, 3, "4")
                                      App.out.ToolStripButton4.PerformClick()
                                  End Sub)
                   Assert.Equal("此单号：" & a & " 在数据库中已存在，要替换它吗？" & vbLf & "替换操作完成......", said)
                   Assert.Equal(40D, CDec(Database.Rows("select 金额 from b_out where 单号=@p0", a)(0)(0)))

                   ' Voiding asks for confirmation and then removes every row of the slip.
                   said = Ui.Said(Sub() App.out.废除本单据ToolStripMenuItem.PerformClick())
                   Assert.Equal("确定要删除当前的单据：" & a & "吗？.......", said)
                   Assert.Equal(0, Database.Rows("select * from b_out where 单号=@p0", a).Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintAndPreviewShowTheSlipWithItsAmountInCapitalWords()
        AsDept(Dept, "81",
               Sub()
                   OpenOut()
                   ' ToolStripButton8 is a split button, so PerformButtonClick runs its main
                   ' action; printing is refused while the slip exists only on screen.
                   Dim unsaved As String = Ui.Said(Sub() App.out.ToolStripButton8.PerformButtonClick())
                   Assert.Equal("系统在数据库中没有找到当前的单据，请先保存，再打印......", unsaved)
                   ' 3 × 335.1 = 1005.3, the amount whose capital-word form is checked below.
                   Dim no As String = SaveSlip("81001", "81101", "3", "335.1", New Date(2031, 8, 1), "张发货", "现金")
                   Dim preview As String = Nothing, viewer As Form = Nothing
                   ' The viewer handler renders the report as text before closing it.
                   Ui.WhenShown(Of logPrint)(Sub(v)
                                                 viewer = v
                                                 preview = CType(v.rptView.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).RenderText()
                                                 v.btnClose.PerformClick()
                                             End Sub)
                   Ui.Run(Sub() App.out.打印预览ToolStripMenuItem.PerformClick())
                   ' Shut makes sure the viewer is gone before the real print.
                   Ui.Run(Sub() Shut(viewer))
                   Dim paper As String = Nothing
                   Ui.Run(Sub() paper = Printed(Sub() App.out.ToolStripButton8.PerformButtonClick()))
                   ' The preview and the printout must carry the same fields.
                   For Each report As String In {preview, paper}
                       Assert.Contains("[outdan.rpt]", report)
                       Assert.Contains("custname: 客户：大河建材公司", report)
                       Assert.Contains("danno: No." & no, report)
                       Assert.Contains("JEDaXie: 人民币大写：壹仟零伍元叁角整", report)
                       Assert.Contains("shouhuoren: 收货人：周收货", report)
                       ' A line prints as number, name, unit, quantity, price and amount,
                       ' separated by tabs.
                       Assert.Contains("81101" & vbTab & "水泥" & vbTab & "吨" & vbTab & "3" & vbTab & "335.1" & vbTab & "1005.3", report)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub SlipListSearchesByDatePaymentDepartmentAndSalespersonThenPrintsOpensAndDeletes()
        Dim a As String = Nothing, b As String = Nothing, c As String = Nothing
        AsDept("出货二部", "82", Sub()
                                  OpenOut()
                                  ' c belongs to 出货二部 and its salesperson 孙发货, and is dated the
                                  ' day after b.
                                  c = SaveSlip("81001", "81101", "1", "80", New Date(2031, 9, 12, 8, 0, 0), "孙发货", "现金")
                              End Sub)
        AsDept(Dept, "81",
               Sub()
                   OpenOut()
                   a = SaveSlip("81001", "81101", "2", "300", New Date(2031, 9, 10, 9, 0, 0), "张发货", "现金")
                   ' b is saved late in the evening, so a range ending on its day must cover that
                   ' whole day for b to be listed.
                   b = SaveSlip("81002", "81102", "4", "5", New Date(2031, 9, 11, 23, 30, 0), "钱发货", "月结30天")
                   Ui.Run(Sub()
                              Shut(App.m_out) ' the list prints with the slip window closed
                              App.Main.ToolStripMenuItem15.PerformClick()
                              Dim m As outmang = App.outmang
                              m.chkDate.Checked = False
                              m.dtp1.Value = New Date(2031, 9, 10)
                              m.dtp2.Value = New Date(2031, 9, 11)
                              ' The range covers the days of a and b but not c's.
                              Assert.Equal(a & "," & b, Listed(m))
                              Assert.Equal("当前单据有 2 项：", m.lb1.Text)
                              m.cmbFCFs.SelectedIndex = m.cmbFCFs.FindString("月结30天")
                              ' Only b was paid 月结30天.
                              Assert.Equal(b, Listed(m))
                              m.cmbFCFs.SelectedIndex = m.cmbFCFs.FindStringExact("全部")
                              m.dtp2.Value = New Date(2031, 9, 12)
                              m.cmbYeWuBM.SelectedIndex = m.cmbYeWuBM.FindString("出货二部")
                              ' With the range widened to c's day, the department filter keeps
                              ' only c.
                              Assert.Equal(c, Listed(m))
                              m.cmbYeWuBM.SelectedIndex = m.cmbYeWuBM.FindStringExact("全部")
                              m.cmbYeWuName.SelectedIndex = m.cmbYeWuName.FindString("张发货")
                              ' Only a was issued by 张发货.
                              Assert.Equal(a, Listed(m))
                              ' ToolStripButton2 is clicked before the customer filter is set;
                              ' after that, the partial name 小溪 lists only b.
                              m.ToolStripButton2.PerformClick()
                              m.txtCustName.Text = "小溪"
                              Assert.Equal(b, Listed(m))
                              m.txtCustName.Text = ""
                              ' The number prefix 81 leaves out c, whose number starts with 82.
                              m.txtDanNO.Text = "81"
                              m.dtp1.Value = New Date(2031, 9, 10)
                              m.chkDate.Checked = False
                              Assert.Equal(a & "," & b, Listed(m))
                              Pick(m, a)
                              ' Picking a shows its line count and total, 2 × 300 = 600.
                              Assert.Equal("当前单据有 1 项记录，合计金额：600 元。", m.lb2.Text)
                          End Sub)
                   Dim paper As String = Nothing
                   ' ToolStripButton7 prints the slip picked in the list, with 600 in capital
                   ' words and the shipping department.
                   Ui.Run(Sub() paper = Printed(Sub() App.outmang.ToolStripButton7.PerformClick()))
                   Assert.Contains("danno: No." & a, paper)
                   Assert.Contains("JEDaXie: 人民币大写：陆佰元整", paper)
                   Assert.Contains("bm: 发货部门：出货一部", paper)
                   Ui.Run(Sub()
                              Pick(App.outmang, b)
                              ' ToolStripMenuItem2 opens the picked slip in the slip window, where
                              ' its total is 4 × 5 = 20.
                              App.outmang.ToolStripMenuItem2.PerformClick()
                              Assert.True(App.out.Visible)
                              Assert.Equal(b & " 小溪五金店 " & 20.0.ToString("c"), App.out.txtNO.Text & " " & App.out.txtCustName.Text & " " & App.out.txtJE.Text)
                          End Sub)
                   Dim said As String = Ui.Said(Sub()
                                                    Pick(App.outmang, a)
                                                    App.outmang.ToolStripButton5.PerformClick()
                                                End Sub)
                   ' The confirmation counts the selected rows, here one.
                   Assert.Equal("确定要删除选择的记录吗？" & vbCr & "共有 1 条记录。", said)
                   Assert.Equal(0, Database.Rows("select * from b_out where 单号=@p0", a).Count)
                   Ui.Run(Sub()
                              ' After the delete, the list is refreshed with the same filters and
                              ' only b remains.
                              Assert.Equal(b, Shown(App.outmang.dtgView1))
                              App.outmang.txtCustName.Text = "没有这个客户"
                              Assert.Equal("", Listed(App.outmang))
                              ' No match empties the list, and the count reads 0.
                              Assert.Equal("当前单据有 0 项：", App.outmang.lb1.Text)
                          End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub WithoutItsRightAUserCannotStartReplaceVoidPrintOrDeleteSlips()
        ' With no rights rows, every right reads as not granted for this user, as the sqlset tests
        ' show for a user with no rows.
        Database.Exec("delete from b_set where UserName='出货员'")
        AsDept(Dept, "81",
               Sub()
                   OpenOut()
                   Dim no As String = SaveSlip("81001", "81101", "1", "10", New Date(2031, 10, 1), "张发货", "现金")
                   ' The slip was saved as admin; switching the login afterwards checks the rights
                   ' against an existing slip, and Finally switches back so later tests keep
                   ' admin's rights.
                   SystemLoginName = "出货员"
                   Try
                       Ui.Run(Sub()
                                  Dim f As out = App.out
                                  Dim refused As New List(Of String)
                                  For Each click As Action In {Sub() f.ToolStripButton1.PerformClick(), Sub() f.ToolStripButton4.PerformClick(), Sub() f.废除本单据ToolStripMenuItem.PerformClick(),
                                                               Sub() f.ToolStripButton8.PerformButtonClick(), Sub() f.打印预览ToolStripMenuItem.PerformClick()}
                                      click()
                                      ' Each refusal appears in Main's status bar, so its text is
                                      ' read right after each click.
                                      refused.Add(App.Main.StatMessage.Text)
                                  Next
                                  ' The refused new-slip click left the loaded slip in place.
                                  Assert.Equal(no, f.txtNO.Text)
                                  App.Main.ToolStripMenuItem15.PerformClick()
                                  Dim m As outmang = App.outmang
                                  Pick(m, no)
                                  ' In the list, ToolStripButton4 starts a new slip,
                                  ' ToolStripButton5 deletes and ToolStripButton7 prints, matching
                                  ' the last three expected refusals in that order.
                                  For Each item As ToolStripItem In {m.ToolStripButton4, m.ToolStripButton5, m.ToolStripButton7}
                                      item.PerformClick()
                                      refused.Add(App.Main.StatMessage.Text)
                                  Next
                                  Assert.Equal({"您没有［新开销售单据］的权限......", "您没有［修改销售单据］的权限......", "您没有［删除销售单据］的权限......",
                                                "您没有［打印销售单据］的权限......", "您没有［打印销售单据］的权限......",
                                                "您没有［新建销售单］的权限......", "您没有［删除销售单据］的权限......", "您没有［打印销售单据］的权限......"}, refused)
                              End Sub)
                   Finally
                       SystemLoginName = "admin"
                   End Try
                   ' The refused delete left the slip stored.
                   Assert.Equal(1, Database.Rows("select * from b_out where 单号=@p0", no).Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheSlipListTotalFollowsASlipClickedInIt()
        AsDept(Dept, "81",
               Sub()
                   OpenOut()
                   SaveSlip("81001", "81101", "2", "300", New Date(2031, 11, 1), "张发货", "现金")
                   Dim b As String = SaveSlip("81002", "81102", "4", "5", New Date(2031, 11, 2), "张发货", "现金")
                   Ui.Run(Sub()
                              App.Main.ToolStripMenuItem15.PerformClick()
                              ' Clicking b's row must update the total to 4 × 5 = 20.
                              Click(App.outmang.dtgView1, b)
                              Assert.Equal("当前单据有 1 项记录，合计金额：20 元。", App.outmang.lb2.Text)
                          End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub ASlipFoundOnTheListsFirstRowShowsItsItems()
        AsDept(Dept, "81",
               Sub()
                   OpenOut()
                   SaveSlip("81001", "81101", "2", "300", New Date(2031, 11, 1), "张发货", "现金")
                   Dim b As String = SaveSlip("81002", "81102", "4", "5", New Date(2031, 11, 2), "张发货", "现金")
                   Ui.Run(Sub()
                              App.Main.ToolStripMenuItem15.PerformClick()
                              App.outmang.txtCustName.Text = "小溪"
                              ' The search leaves b as the only row, the first one, and its line
                              ' count and total show without a click.
                              Assert.Equal(b, Listed(App.outmang))
                              Assert.Equal("当前单据有 1 项记录，合计金额：20 元。", App.outmang.lb2.Text)
                          End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub AProductPickedIntoALineBeingEditedLandsInIt()
        AsDept(Dept, "81",
               Sub()
                   OpenOut()
                   Ui.WhenShown(Of selebase)(Sub(f)
                                                 f.txtNO.Text = "81102"
                                                 f.btnSeek.PerformClick()
                                                 f.btnSelect.PerformClick()
                                             End Sub)
                   Ui.Run(Sub()
                              Dim f As out = App.out
                              f.ToolStripButton2.PerformClick()
                              f.dtgView.Focus()
                              f.dtgView.CurrentCell = f.dtgView.Rows(1).Cells(0)
                              ' The cell is still being edited when the picker runs, and the
                              ' picked product must win over the text being typed.
                              f.dtgView.BeginEdit(True)
                              ' The text goes into the editing control only, so the cell's value
                              ' has not changed yet.
                              f.dtgView.EditingControl.Text = "0001"
                              f.ToolStripButton11.PerformClick()
                              Assert.Equal("81102 钢筋 条", String.Join(" ", f.dtgView.Rows(1).Cells(0).Value, f.dtgView.Rows(1).Cells(1).Value, f.dtgView.Rows(1).Cells(2).Value))
                          End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub ListChoicesPickedAgainAfterANewSlipAreShown()
        AsDept(Dept, "81",
               Sub()
                   OpenOut()
                   Ui.Run(Sub()
                              Dim f As out = App.out
                              Dim boxes As ComboBox() = {f.cmbFCFS, f.cmbZhaiYao, f.cmbYeWu}
                              Dim picks As String() = {"周结", "销售出货", "钱发货"}
                              For i As Integer = 0 To 2
                                  boxes(i).SelectedIndex = boxes(i).FindString(picks(i))
                              Next
                              ' A new slip clears all three boxes.
                              f.ToolStripButton1.PerformClick()
                              Assert.Equal("||", String.Join("|", boxes.Select(Function(b) b.Text)))
                              For i As Integer = 0 To 2
                                  ' Picking the same entries again after the clear must show them.
                                  boxes(i).SelectedIndex = boxes(i).FindString(picks(i))
                              Next
                              Assert.Equal(picks, boxes.Select(Function(b) b.Text.Trim))
                          End Sub)
               End Sub)
    End Sub
End Class
