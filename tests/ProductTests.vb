Imports CrystalDecisions.CrystalReports.Engine

''' <summary>产品基本信息 (baseMang and the forms it opens), 计量单位 (dw) and the product picker (selebase).</summary>
Public Class ProductTests
    ''' <summary>
    ''' Each test gets a fresh instance, so the database is prepared before every test in this class
    ''' as well.
    ''' </summary>
    Public Sub New()
        Database.Ready()
    End Sub

    ''' <summary>A category and a product of this test's own, straight into the tables.</summary>
    Private Sub Stock(ByVal lui As String, ByVal no As String, ByVal name As String)
        ' Leftovers from an earlier run are removed first: the category and its products by name,
        ' then the product by number in case it sits under another category. The category number
        ' is "L" plus the product number, so Stock("模具11", "P1109", …) stores LuiNO "LP1109". That
        ' is the taken number the refusal test at 425 relies on.
        Forget(lui)
        Database.Exec("delete from b_chanbase where ChanNO=@p0", no)
        Database.Exec("insert into b_luibase (LuiNO,LuiName) values (@p0,@p1)", "L" & no, lui)
        Database.Exec("insert into b_chanbase (ChanNO,ChanName,DW,luiname) values (@p0,@p1,'个',@p2)", no, name, lui)
    End Sub

    ''' <summary>Removes a category of this test's and its products.</summary>
    Private Sub Forget(ByVal lui As String)
        ' Both deletes match on the category name, not its number. A category renamed during a
        ' test must therefore be forgotten under its new name.
        Database.Exec("delete from b_luibase where LuiName=@p0", lui)
        Database.Exec("delete from b_chanbase where luiname=@p0", lui)
    End Sub

    ''' <summary>Opens baseMang from Main's menu, as a user does (on the UI thread).</summary>
    Private Sub OpenBaseMang()
        App.Main.Show()
        App.Main.OptionsToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>The tree node under the root at this path of keys (category name, product number), or Nothing.</summary>
    Private Function Node(ByVal ParamArray keys() As String) As TreeNode
        ' TreeNodeCollection's string indexer returns Nothing when no child has that key. Once a
        ' step comes back Nothing the remaining keys are skipped. So Node("刀具11", "P1105") returns
        ' Nothing, instead of throwing, when the category is gone.
        Dim found As TreeNode = App.baseMang.treView.Nodes("root")
        For Each key As String In keys
            If found IsNot Nothing Then found = found.Nodes(key)
        Next
        Return found
    End Function

    ''' <summary>
    ''' Every dialog a WhenShown handler in this test received collects here. CloseMain disposes
    ''' them.
    ''' </summary>
    Private ReadOnly dialogs As New List(Of Form)

    ''' <summary>Like Ui.WhenShown; the dialog is closed after the handler if still open, and kept for CloseMain to dispose.</summary>
    Private Sub WhenShown(Of T As Form)(ByVal handler As Action(Of T))
        ' The form is recorded before the handler runs, so it is still disposed if the handler
        ' throws. The Finally closes it only when the handler left it open, for example after a
        ' double-click test that saves nothing.
        Ui.WhenShown(Of T)(Sub(f)
                               dialogs.Add(f)
                               Try
                                   handler(f)
                               Finally
                                   If f.Visible Then f.Close()
                               End Try
                           End Sub)
    End Sub

    ''' <summary>Closes Main with its windows, and disposes the dialogs this test answered: left to the
    ''' finalizer, Mono's Form.Dispose lays out their owner again and fails at exit.</summary>
    Private Sub CloseMain()
        Ui.Run(Sub()
                   dialogs.ForEach(Sub(f) f.Dispose())
                   If Not Gone(App.m_Main) Then App.Main.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub BaseMangAddsACategoryAndAProductToItsTree()
        ' The category is removed by name and the product by number before the test, so the saves
        ' below do not hit the "already exists" refusals.
        Forget("紧固件11")
        Database.Exec("delete from b_chanbase where ChanNO='P1101'")
        Try
            WhenShown(Of LuiBase)(Sub(f)
                                      f.txtLuiNO.Text = "L1101"
                                      f.txtLuiName.Text = "紧固件11"
                                      f.btnSave.PerformClick()
                                  End Sub)
            ' The category save expects "保存成功....." with five dots, and the product save at 204
            ' expects six. Each string must match exactly.
            Assert.Equal("保存成功.....", Ui.Said(Sub()
                                                  OpenBaseMang()
                                                  App.baseMang.新增产品类别DToolStripMenuItem.PerformClick()
                                              End Sub))
            WhenShown(Of NewBase)(Sub(f)
                                      f.txtNO.Text = "P1101"
                                      f.txtName.Text = "六角螺栓11"
                                      ' FindString gives the index of the first item starting with
                                      ' the text, or -1 when none does. Setting -1 leaves the
                                      ' combo box with no selection.
                                      f.cmbDw.SelectedIndex = f.cmbDw.FindString("个")
                                      f.cmbLuiName.SelectedIndex = f.cmbLuiName.FindString("紧固件11")
                                      f.btnSave.PerformClick()
                                  End Sub)
            Assert.Equal("保存成功......", Ui.Said(Sub() App.baseMang.新增产品信息ToolStripMenuItem.PerformClick()))
            Ui.Run(Sub()
                       Assert.Equal("紧固件11  [L1101]", Node("紧固件11").Text)
                       Assert.Equal("六角螺栓11  [编号：P1101　单位：个]", Node("紧固件11", "P1101").Text)
                   End Sub)
            Dim row As DataRow = Database.Rows("select * from b_chanbase where ChanNO='P1101'")(0)
            Assert.Equal({"六角螺栓11", "个", "紧固件11"}, {row("ChanName").ToString.Trim, row("DW").ToString.Trim, row("luiname").ToString.Trim})
            ' A double-click still numbers the next product past the code P1101.
            Dim numbered As String = Nothing
            ' The handler only reads the number the double-click put into txtNO. Nothing is saved,
            ' and the wrapper closes the form.
            WhenShown(Of NewBase)(Sub(f)
                                      CustomerTests.Raise(f.txtNO, "OnDoubleClick")
                                      numbered = f.txtNO.Text
                                  End Sub)
            Assert.Equal("", Ui.Said(Sub() App.baseMang.新增产品信息ToolStripMenuItem.PerformClick()))
            ' The number must consist of exactly baseNolong digits. For example, a baseNolong of 5
            ' gives the pattern ^[0-9]{5}$.
            Assert.Matches("^[0-9]{" & baseNolong & "}$", numbered)
        Finally
            Forget("紧固件11")
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub EditingACategoryTakesItsProductsAlong()
        ' The Finally forgets only the new name 电器11, which is where the category and its product
        ' live once the rename has succeeded.
        Stock("电工11", "P1102", "绝缘胶布11")
        Try
            WhenShown(Of editluibase)(Sub(f)
                                          f.txtLuiName.Text = "电器11"
                                          f.btnSave.PerformClick()
                                      End Sub)
            Assert.Equal("修改成功.....", Ui.Said(Sub()
                                                  OpenBaseMang()
                                                  ' The same ToolStripButton3 edits whatever kind of
                                                  ' node is selected. Here a category node brings up
                                                  ' editluibase, and at 266 a product node brings up
                                                  ' editbase.
                                                  App.baseMang.treView.SelectedNode = Node("电工11")
                                                  App.baseMang.ToolStripButton3.PerformClick()
                                              End Sub))
            Ui.Run(Sub()
                       ' The old category node is gone. The product node keeps its key P1102 under
                       ' the renamed category.
                       Assert.Null(Node("电工11"))
                       Assert.Equal("绝缘胶布11  [编号：P1102　单位：个]", Node("电器11", "P1102").Text)
                   End Sub)
            Assert.Equal("电器11", Database.Rows("select luiname from b_chanbase where ChanNO='P1102'")(0)(0).ToString.Trim)
        Finally
            Forget("电器11")
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub EditingAProductReachesItsQuotationAndShipmentLines()
        Stock("五金11", "P1103", "合页11")
        Database.Exec("delete from b_chanbase where ChanNO='P1104'")
        ' One line with order number D1103 and product P1103 is seeded into both b_out and b_bj.
        ' The delete before each insert keeps reruns from duplicating it.
        For Each table As String In {"b_out", "b_bj"}
            Database.Exec("delete from " & table & " where 单号='D1103'")
            Database.Exec("insert into " & table & " (单号,编号,品名规格,单位) values ('D1103','P1103','合页11','个')")
        Next
        Try
            WhenShown(Of editbase)(Sub(f)
                                       f.txtNO.Text = "P1104"
                                       f.txtName.Text = "铰链11"
                                       ' The new unit 台 must appear in cmbDw. Otherwise FindString
                                       ' returns -1 and no unit is selected.
                                       f.cmbDw.SelectedIndex = f.cmbDw.FindString("台")
                                       f.btnSave.PerformClick()
                                   End Sub)
            Assert.Equal("修改成功......", Ui.Said(Sub()
                                                   OpenBaseMang()
                                                   App.baseMang.treView.SelectedNode = Node("五金11", "P1103")
                                                   App.baseMang.ToolStripButton3.PerformClick()
                                               End Sub))
            Ui.Run(Sub() Assert.Equal("铰链11  [编号：P1104　单位：台]", Node("五金11", "P1104").Text))
            For Each table As String In {"b_chanbase", "b_out", "b_bj"}
                ' b_chanbase is read by the new number P1104, and the two line tables by D1103.
                ' Each table's three columns, number, name and unit, must all now hold P1104, 铰链11
                ' and 台.
                Dim row As DataRow = Database.Rows("select * from " & table & " where " & If(table = "b_chanbase", "ChanNO='P1104'", "单号='D1103'"))(0)
                Dim columns() As String = If(table = "b_chanbase", {"ChanNO", "ChanName", "DW"}, {"编号", "品名规格", "单位"})
                Assert.Equal({"P1104", "铰链11", "台"}, columns.Select(Function(c) row(c).ToString.Trim))
            Next
        Finally
            ' Forget matches on the category name, so it removes the product whatever its number
            ' became, and then the two seeded lines are removed.
            Forget("五金11")
            Database.Exec("delete from b_out where 单号='D1103'")
            Database.Exec("delete from b_bj where 单号='D1103'")
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteRefusesACategoryThatHoldsProductsAndAsksFirst()
        Stock("刀具11", "P1105", "铣刀11")
        Try
            Ui.Run(Sub() OpenBaseMang())
            ' The expected text holds the confirmation prompt and then the refusal. The refusal's
            ' count of 1 is the single product Stock put under 刀具11.
            Assert.Equal("确定要删除选择的对象吗？......" & vbLf & "此类别下有 1 项产品信息，不能删除......", Ui.Said(Sub()
                App.baseMang.treView.SelectedNode = Node("刀具11")
                App.baseMang.ToolStripButton2.PerformClick()
            End Sub))
            ' With the answer set to No, deleting the product is declined, which the row count at
            ' 298 confirms.
            Ui.Reply = DialogResult.No
            Ui.Run(Sub()
                       App.baseMang.treView.SelectedNode = Node("刀具11", "P1105")
                       App.baseMang.ToolStripButton2.PerformClick()
                   End Sub)
            Ui.Reply = DialogResult.Yes
            Assert.Equal(1, Database.Rows("select * from b_chanbase where ChanNO='P1105'").Count)
            Ui.Run(Sub()
                       ' The product node selected at 294 is still selected, so this click, now
                       ' answered Yes, deletes that product. That leaves the category empty for
                       ' the context-menu delete below.
                       App.baseMang.ToolStripButton2.PerformClick()
                       Assert.Null(Node("刀具11", "P1105"))
                       App.baseMang.treView.SelectedNode = Node("刀具11")
                       App.baseMang.删除DToolStripMenuItem.PerformClick()
                       Assert.Null(Node("刀具11"))
                   End Sub)
            Assert.Equal(0, Database.Rows("select * from b_chanbase where ChanNO='P1105'").Count)
            Assert.Equal(0, Database.Rows("select * from b_luibase where LuiName='刀具11'").Count)
        Finally
            Forget("刀具11")
            ' The reply is reset to Yes even on failure, so tests that follow are not left
            ' answering No.
            Ui.Reply = DialogResult.Yes
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub PrintPreviewsTheProductListWithTheCompanyName()
        Stock("量具11", "P1106", "游标卡尺11")
        Dim report As Object = Nothing
        Try
            ' The report source is captured as logPrint opens, and it is checked after the UI call
            ' returns.
            WhenShown(Of logPrint)(Sub(f) report = f.rptView.ReportSource)
            Ui.Run(Sub()
                       OpenBaseMang()
                       App.baseMang.ToolStripButton6.PerformClick()
                   End Sub)
            Assert.IsAssignableFrom(Of ReportDocument)(report)
            Dim text As String = DirectCast(report, ReportDocument).RenderText()
            ' The company name is read through the same sqlset call on both sides, so the test
            ' holds whatever name the database stores.
            Assert.Contains("ltdName: " & New sqlset().GetLtdName, text)
            ' The product appears as one line of number, name, unit and category, separated by
            ' tabs in that order.
            Assert.Contains("P1106" & vbTab & "游标卡尺11" & vbTab & "个" & vbTab & "量具11", text)
        Finally
            Forget("量具11")
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub SeekbaseFindsAProductByPartOfItsName()
        Stock("轴承11", "P1107", "深沟球轴承11")
        Dim found As String = Nothing
        Try
            WhenShown(Of seekbase)(Sub(f)
                                       ' The search text is taken from the middle of 深沟球轴承11. The
                                       ' first search must return exactly P1107 in the grid's
                                       ' first column. A second, unmatched search then produces
                                       ' the message compared at 352, with the search text in
                                       ' brackets.
                                       f.txtSeek.Text = "沟球轴"
                                       f.btnSeek.PerformClick()
                                       found = String.Join(",", From r As DataGridViewRow In f.dtgView.Rows Select CStr(r.Cells(0).Value))
                                       f.txtSeek.Text = "无此产品11"
                                       f.btnSeek.PerformClick()
                                   End Sub)
            Dim said As String = Ui.Said(Sub()
                                             OpenBaseMang()
                                             App.baseMang.ToolStripButton4.PerformClick()
                                         End Sub)
            Assert.Equal("P1107", found)
            Assert.Equal("没有找到与［无此产品11］相符的产品......", said)
        Finally
            Forget("轴承11")
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub DwAddsAndDeletesAUnit()
        ' Rows are cleared by number or by name, because the save would be refused for either one
        ' being taken.
        Database.Exec("delete from b_dw where dwNO='D11' or dwName='箱11'")
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.ToolStripMenuItem5.PerformClick()
                       App.dw.txtNO.Text = "D11"
                       App.dw.txtDwName.Text = "箱11"
                   End Sub)
            Assert.Equal("保存完成......", Ui.Said(Sub() App.dw.btnSave.PerformClick()))
            Assert.Equal(1, Database.Rows("select * from b_dw where dwNO='D11' and dwName='箱11'").Count)
            Assert.Equal("确定要删除选择的记录吗？......", Ui.Said(Sub()
                ' The row holding D11 is made current so that the delete acts on it. Afterwards
                ' the row must be gone from both the table and the grid.
                Dim row As DataGridViewRow = App.dw.dtgView.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("编号").Value.ToString.Trim = "D11")
                App.dw.dtgView.CurrentCell = row.Cells(0)
                App.dw.btnDel.PerformClick()
            End Sub))
            Assert.Equal(0, Database.Rows("select * from b_dw where dwNO='D11'").Count)
            Ui.Run(Sub() Assert.DoesNotContain(App.dw.dtgView.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells("编号").Value.ToString.Trim = "D11"))
        Finally
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub SelebasePutsThePickedProductIntoTheQuotationLine()
        Stock("线缆11", "P1108", "超五类网线11")
        ' SystemBM is global state. It is swapped for a department row this test inserts into b_bm
        ' and restored in the Finally, so other tests see the original value.
        Dim department As String = SystemBM
        SystemBM = "报价部一一一一一11"
        Database.Exec("insert into b_bm (BmNo,BmName) values ('B11',@p0)", SystemBM)
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.出货单据CToolStripMenuItem.PerformClick()
                       App.out.Close()
                       App.Main.ToolStripMenuItem18.PerformClick()
                       ' The first cell of row 0 is made current before the picker opens, and row
                       ' 0 is where the picked product is expected afterwards.
                       App.bj.dtgView.CurrentCell = App.bj.dtgView.Rows(0).Cells(0)
                   End Sub)
            WhenShown(Of selebase)(Sub(f)
                                       f.txtName.Text = "五类网"
                                       f.btnSeek.PerformClick()
                                       ' The first row of the search result is picked. The partial
                                       ' name 五类网 is expected to match the seeded product 超五类网线11.
                                       f.dtgView.CurrentCell = f.dtgView.Rows(0).Cells(0)
                                       f.btnSelect.PerformClick()
                                   End Sub)
            Ui.Run(Sub()
                       App.bj.ToolStripButton11.PerformClick()
                       Dim line As DataGridViewRow = App.bj.dtgView.Rows(0)
                       Assert.Equal({"P1108", "超五类网线11", "个"}, {line.Cells("编号").Value, line.Cells("品名规格").Value, line.Cells("单位").Value})
                       ' After the pick, the current cell must sit at column index 3.
                       Assert.Equal(3, App.bj.dtgView.CurrentCell.ColumnIndex)
                   End Sub)
        Finally
            Forget("线缆11")
            Database.Exec("delete from b_bm where BmName=@p0", SystemBM)
            SystemBM = department
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub NewCategoriesAndProductsRefuseAnEmptyOrTakenNumberOrName()
        Stock("模具11", "P1109", "冲压模11")
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.新产品类别LToolStripMenuItem.PerformClick()
                       Dim lui As LuiBase = App.LuiBase
                       ' Each entry holds number, name, the control that should carry the error,
                       ' and the error text. The cases are a blank name (" "), the number LP1109
                       ' that Stock created, and the existing name 模具11. GetError returns "" for a
                       ' control without an error, so a mismatch shows up as an empty string.
                       For Each entry As String() In {New String() {"LX1109", " ", "txtLuiName", "请输入产品类别名称......"},
                                                      New String() {"LP1109", "新模具11", "txtLuiNO", "此产品类别编号已存在，请重新输入......"},
                                                      New String() {"LX1109", "模具11", "txtLuiName", "此类别名称已存在，请重新输入......"}}
                           lui.txtLuiNO.Text = entry(0)
                           lui.txtLuiName.Text = entry(1)
                           lui.btnSave.PerformClick()
                           ' Controls(name) finds the text box by its Name among the form's direct
                           ' children, and the same open form is reused for each case.
                           Assert.Equal(entry(3), lui.ErrPro.GetError(lui.Controls(entry(2))))
                       Next
                       lui.Close()
                       App.Main.新产品IToolStripMenuItem.PerformClick()
                       Dim product As NewBase = App.NewBase
                       ' The product refusals end in seven dots, while the category refusals above
                       ' end in six.
                       For Each entry As String() In {New String() {"PX1109", "", "txtName", "请输入产品名称......"},
                                                      New String() {"P1109", "新冲压模11", "txtNO", "此产品编号已存在，请重新输入......."},
                                                      New String() {"PX1109", "冲压模11", "txtName", "此产品名称已存在，请重新输入......."}}
                           product.txtNO.Text = entry(0)
                           product.txtName.Text = entry(1)
                           product.btnSave.PerformClick()
                           Assert.Equal(entry(3), product.ErrPro.GetError(product.Controls(entry(2))))
                       Next
                       product.Close()
                   End Sub)
            ' None of the refused numbers or names may have reached the tables.
            Assert.Equal(0, Database.Rows("select * from b_luibase where LuiNO='LX1109' or LuiName='新模具11'").Count)
            Assert.Equal(0, Database.Rows("select * from b_chanbase where ChanNO='PX1109' or ChanName='新冲压模11'").Count)
        Finally
            Forget("模具11")
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub DwRefusesAnEmptyOrTakenNumberOrName()
        ' D12 with 桶11 is seeded so that the taken-number and taken-name cases have something to
        ' collide with.
        Database.Exec("delete from b_dw where dwNO in ('D12','D13') or dwName in ('桶11','罐11')")
        Database.Exec("insert into b_dw (dwNO,dwName) values ('D12','桶11')")
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.ToolStripMenuItem5.PerformClick()
                       Dim units As dw = App.dw
                       For Each entry As String() In {New String() {"D13", " ", "txtDwName", "请输入单位名称......"},
                                                      New String() {"D12", "罐11", "txtNO", "此编号已存在，请重新输入......"},
                                                      New String() {"D13", "桶11", "txtDwName", "此单位名称已存在，请重新输入......."}}
                           units.txtNO.Text = entry(0)
                           units.txtDwName.Text = entry(1)
                           units.btnSave.PerformClick()
                           Assert.Equal(entry(3), units.ErrPro.GetError(units.Controls(entry(2))))
                       Next
                   End Sub)
            Assert.Equal(0, Database.Rows("select * from b_dw where dwNO='D13' or dwName='罐11'").Count)
        Finally
            ' Only D12 is removed here, since the check at 472 has already required that nothing
            ' with D13 or 罐11 was saved.
            Database.Exec("delete from b_dw where dwNO='D12'")
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub AUserWithoutTheRightsIsRefusedOnMainsStatusBar()
        Stock("夹具11", "P1110", "台钳11")
        Database.Exec("delete from b_set where UserName='clerk11'")
        ' The user gets the rights string held by myQx.ChanBaseMang.NewDuanWei.SystemStr. Under
        ' it, the unit save at 504 goes through: D14 is found in the grid and remains in the table
        ' at 510. Every other action checked here is refused.
        Database.Exec("insert into b_set (UserNo,UserName,SystemStr,YesOrNo,BZstr) values ('911','clerk11',@p0,'是','')", myQx.ChanBaseMang.NewDuanWei.SystemStr)
        Database.Exec("delete from b_dw where dwNO='D14'")
        SystemLoginName = "clerk11"
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.新产品类别LToolStripMenuItem.PerformClick()
                       Assert.Equal("您没有［新建产品类别］的权限......", App.Main.StatMessage.Text)
                       ' A refused action leaves no window behind, so the LuiBase field stays
                       ' gone.
                       Assert.True(Gone(App.m_LuiBase))
                       OpenBaseMang()
                       App.baseMang.treView.SelectedNode = Node("夹具11", "P1110")
                       ' Each pair holds a toolbar button and the status text it must leave on
                       ' Main. The pairs are stored as Object, hence the cast to ToolStripItem.
                       For Each entry As Object() In {New Object() {App.baseMang.ToolStripButton3, "您没有［修改产品信息］的权限......"},
                                                      New Object() {App.baseMang.ToolStripButton2, "您没有［删除产品信息］的权限......"},
                                                      New Object() {App.baseMang.ToolStripButton6, "您没有［打印产品信息］的权限......"}}
                           DirectCast(entry(0), ToolStripItem).PerformClick()
                           Assert.Equal(entry(1), App.Main.StatMessage.Text)
                       Next
                       Assert.True(Gone(App.m_editbase) AndAlso Gone(App.m_logPrint))
                       App.Main.ToolStripMenuItem5.PerformClick()
                       App.dw.txtNO.Text = "D14"
                       App.dw.txtDwName.Text = "捆11"
                       App.dw.btnSave.PerformClick()
                       App.dw.dtgView.CurrentCell = App.dw.dtgView.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("编号").Value.ToString.Trim = "D14").Cells(0)
                       App.dw.btnDel.PerformClick()
                       Assert.Equal("您没有［删除计量单位］的权限......", App.Main.StatMessage.Text)
                   End Sub)
            ' The refused delete left both the product and the unit in place.
            Assert.Equal(1, Database.Rows("select * from b_chanbase where ChanNO='P1110'").Count)
            Assert.Equal(1, Database.Rows("select * from b_dw where dwNO='D14'").Count)
        Finally
            ' The login name is global, so it goes back to admin before the user row is removed.
            SystemLoginName = "admin"
            Database.Exec("delete from b_set where UserName='clerk11'")
            Database.Exec("delete from b_dw where dwNO='D14'")
            Forget("夹具11")
            CloseMain()
        End Try
    End Sub
End Class
