Imports System.Reflection

''' <summary>Customers: custMang, the entry forms AddLtd / Individual and their edit forms, linkman and selecust.</summary>
Public Class CustomerTests
    ''' <summary>
    ''' Fixture names for the department, salesperson, area, category and trade that the constructor
    ''' seeds and the tests pick in combo boxes. The tree node keys "ltd" &amp; Lui, "Ind" &amp; Lui
    ''' and "area" &amp; Area are also built from them.
    ''' </summary>
    Private Const Dept As String = "客户测试部", Seller As String = "客户测试员", Area As String = "客测区域", Lui As String = "客测类别", Trade As String = "客测行业"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. The inserts run
    ''' only while the test department is absent, which seeds a database once and then leaves it
    ''' alone.
    ''' </summary>
    Public Sub New()
        Database.Ready()
        ' Only the department row is looked up. The salesperson, area, category and trade rows are
        ' taken to exist whenever that row does, because all six are inserted together below.
        If Database.Rows("select * from b_bm where BmName=@p0", Dept).Count = 0 Then
            Database.Exec("insert into b_bm (BmNo,BmName) values ('71',@p0)", Dept)
            ' The salesperson row carries the department's name in bmName. Picking Dept in a
            ' department combo is what makes Seller available in the salesperson combo.
            Database.Exec("insert into b_yewu (ywNo,ywName,bmName) values ('701',@p0,@p1)", Seller, Dept)
            Database.Exec("insert into b_Area (AreaNo,AreaName) values ('71',@p0)", Area)
            Database.Exec("insert into b_lui (LuiNo,LuiName) values ('71',@p0)", Lui)
            Database.Exec("insert into b_HangYe (HangYeNo,HangYeName) values ('71',@p0)", Trade)
            ' Department '72' gets no salesperson row.
            ' AddLtdRefusesAMissingValueAndADuplicateNumberOrName picks it to empty the
            ' salesperson list.
            Database.Exec("insert into b_bm (BmNo,BmName) values ('72','空测试部')")
        End If
    End Sub

    ''' <summary>
    ''' Runs opener and, on the form of type T it shows modally, work; closes that form and returns
    ''' what was said.
    ''' </summary>
    Friend Shared Function Shows(Of T As Form)(ByVal opener As Action, ByVal work As Action(Of T)) As String
        ' work runs inside the callback for the shown form, not on the caller's stack. Its
        ' exception is kept here and rethrown only after opener has returned.
        Dim failure As Exception = Nothing
        Ui.WhenShown(Of T)(Sub(f)
                               Try
                                   work(f)
                               Catch ex As Exception
                                   failure = ex
                               End Try
                               ' The form is closed even when work threw. Otherwise the modal show
                               ' started by opener would not return, and Ui.Said would not finish.
                               f.Close()
                           End Sub)
        ' Ui.Said runs opener and returns the text it reports. That text is what the callers
        ' compare with the expected save or prompt message.
        Dim said As String = Ui.Said(opener)
        ' The original exception travels as the inner exception, and its message is copied, so an
        ' assertion failing inside work still reads as that failure.
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        Return said
    End Function

    Friend Shared Sub Pick(ByVal box As ComboBox, ByVal text As String)
        ' FindString returns the first item that starts with text, or -1 when none does. A missing
        ' fixture therefore clears the selection instead of throwing.
        box.SelectedIndex = box.FindString(text)
    End Sub

    ''' <summary>Makes the grid row whose column holds value the current, selected row, as a click does (selecting it, then entering it afresh); False when none.</summary>
    Friend Shared Function ChooseRow(ByVal grid As DataGridView, ByVal column As String, ByVal value As String) As Boolean
        For Each row As DataGridViewRow In grid.Rows
            ' Convert.ToString turns a null or DBNull cell into "", so empty cells compare without
            ' error. Trim removes the padding that fixed-width columns return.
            If Convert.ToString(row.Cells(column).Value).Trim = value Then
                ' Setting CurrentCell to Nothing first makes the later assignment a real change
                ' even when the match is already current. Grid handlers that react to entering a
                ' row, such as loading its contacts into dtgView2, then run again.
                grid.CurrentCell = Nothing
                row.Selected = True
                grid.CurrentCell = row.Cells(column)
                ' Only the first matching row is chosen; the rest of the grid is not searched.
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>Raises the control's event as the user's action would (OnDoubleClick, OnLostFocus...).</summary>
    Friend Shared Sub Raise(ByVal box As Control, ByVal handler As String)
        ' The named protected On… method is looked up on Control and invoked with EventArgs.Empty.
        ' The name must be a method of Control that takes a single EventArgs, as OnDoubleClick and
        ' OnLostFocus do.
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>The grid's values in that column, sorted.</summary>
    Friend Shared Function Numbers(ByVal grid As DataGridView, ByVal column As String) As String()
        ' The placeholder new row is skipped. Values are trimmed and sorted so the result can be
        ' compared with a fixed array: a grid showing 80042 then 80041 gives {"80041", "80042"}.
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(column).Value.ToString.Trim).OrderBy(Function(n) n).ToArray
    End Function

    ''' <summary>The number myGetNO gives: the highest plus one, padded; all zeros for an empty table.</summary>
    Friend Shared Function NextNo(ByVal sql As String, ByVal length As Integer) As String
        ' sql must return one row with a single max value in its first cell. On an empty table
        ' that value is DBNull.
        Dim max As Object = Database.Rows(sql)(0)(0)
        ' For a max of 41 and a length of 5 this gives "00042". For an empty table the "" is
        ' padded to "00000".
        Return If(IsDBNull(max), "", (CInt(max) + 1).ToString).PadLeft(length, "0"c)
    End Function

    ''' <summary>
    ''' Fills every field the AddLtd save checks. The department is picked before the salesperson
    ''' because the salesperson list follows the department. Source and state are typed into Text
    ''' instead of picked.
    ''' </summary>
    Private Shared Sub FillLtd(ByVal f As AddLtd, ByVal no As String, ByVal name As String)
        Pick(f.cmbBm, Dept)
        Pick(f.cmbYeWu, Seller)
        f.txtCustNo.Text = no
        f.txtLtdName.Text = name
        f.txtTel1.Text = "021-5550101"
        f.txtAddress.Text = "测试路1号"
        Pick(f.cmbDomain, Area)
        Pick(f.cmbCustLui, Lui)
        Pick(f.cmbCustWay, Trade)
        f.cmbSource.Text = "展会"
        f.cmbState.Text = "意向"
    End Sub

    <Fact>
    Public Sub ACompanyCustomerEnteredInAddLtdIsListedInCustMang()
        ' Leftovers from an earlier aborted run are removed by name prefix. This keeps the
        ' generated number and the later lookups unambiguous.
        Database.Exec("delete from b_ltd where LtdName like '新增公司%'")
        ' The expected number is computed before the form opens. The double-click below must
        ' produce the same value.
        Dim no As String = NextNo("select max(cast(ltdno as int)) from b_ltd", LtdNoLong)
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.新公司客户LToolStripMenuItem.PerformClick()
                       ' Double-clicking the number box is the user's way to ask the form for the
                       ' next free number.
                       Raise(App.AddLtd.txtCustNo, "OnDoubleClick")
                       Assert.Equal(no, App.AddLtd.txtCustNo.Text)
                       FillLtd(App.AddLtd, no, "新增公司甲")
                   End Sub)
            ' The save runs outside Ui.Run so Ui.Said can capture the message box that reports the
            ' result.
            Assert.Equal("保存完成......", Ui.Said(Sub() App.AddLtd.btnSave.PerformClick()))
            Dim row As DataRow = Database.Rows("select * from b_ltd where LtdNo=@p0", no)(0)
            ' Each stored column is trimmed before comparison because fixed-width columns come
            ' back padded.
            Assert.Equal({Dept, Seller, "新增公司甲", Area, Lui, Trade, "展会", "意向"},
                         {row("bmName"), row("ywName"), row("LtdName"), row("Domain"), row("CustLui"), row("CustWay"), row("CustSource"), row("CustState")}.Select(Function(v) v.ToString.Trim))
            Ui.Run(Sub()
                       ' After a successful save the form clears its number box, ready for the
                       ' next entry.
                       Assert.Equal("", App.AddLtd.txtCustNo.Text)
                       App.Main.客户管理MToolStripMenuItem.PerformClick()
                       ' custMang is opened only after the save, and the new number must be among
                       ' its listed rows.
                       Assert.True(ChooseRow(App.custMang.dtgView, "客户编号", no))
                   End Sub)
        Finally
            ' Closing happens in Finally so a failed assertion does not leave forms open for the
            ' next test.
            Ui.Run(Sub()
                       App.AddLtd.Close()
                       App.custMang.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_ltd where LtdNo=@p0", no)
        End Try
    End Sub

    <Fact>
    Public Sub AddLtdRefusesAMissingValueAndADuplicateNumberOrName()
        ' Numbers 80001 and 80002 belong to this test. 80001 is seeded as the existing company
        ' that the duplicate checks must hit.
        Database.Exec("delete from b_ltd where LtdNo in ('80001','80002')")
        Database.Exec("insert into b_ltd (LtdNo,LtdName) values ('80001','已有公司')")
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.客户管理MToolStripMenuItem.PerformClick()
                       App.custMang.ToolStripButton1.PerformClick()
                       ' The name is left empty while every other field is valid. Each following
                       ' step clears one problem and exposes the next check, in the order name,
                       ' phone, salesperson, duplicate number, duplicate name.
                       FillLtd(App.AddLtd, "80002", "")
                   End Sub)
            Assert.Equal("请输入客户名称......", Ui.Said(Sub() App.AddLtd.btnSave.PerformClick()))
            Ui.Run(Sub()
                       App.AddLtd.txtLtdName.Text = "另一公司"
                       App.AddLtd.txtTel1.Text = ""
                   End Sub)
            Assert.Equal("请输入一个电话......", Ui.Said(Sub() App.AddLtd.btnSave.PerformClick()))
            Ui.Run(Sub()
                       App.AddLtd.txtTel1.Text = "5550102"
                       ' Picking the seeded department that has no salesperson must leave the
                       ' salesperson list with no items. That is what trips the salesperson check.
                       Pick(App.AddLtd.cmbBm, "空测试部")
                       Assert.Equal(0, App.AddLtd.cmbYeWu.Items.Count)
                   End Sub)
            Assert.Equal("请选择一个业务员......", Ui.Said(Sub() App.AddLtd.btnSave.PerformClick()))
            Ui.Run(Sub()
                       ' Picking Dept again refills the salesperson list, so the next save gets
                       ' past the salesperson check to the number check.
                       Pick(App.AddLtd.cmbBm, Dept)
                       App.AddLtd.txtCustNo.Text = "80001"
                   End Sub)
            ' The duplicate-number message is the text, two vbCr characters and the number. The
            ' duplicate-name message below has the same shape.
            Assert.Equal("此客户编号已存在：" & vbCr & vbCr & "80001", Ui.Said(Sub() App.AddLtd.btnSave.PerformClick()))
            Ui.Run(Sub()
                       App.AddLtd.txtCustNo.Text = "80002"
                       App.AddLtd.txtLtdName.Text = "已有公司"
                   End Sub)
            Assert.Equal("此客户名称已存在：" & vbCr & vbCr & "已有公司", Ui.Said(Sub() App.AddLtd.btnSave.PerformClick()))
            ' None of the refused saves may have written the row under 80002.
            Assert.Equal(0, Database.Rows("select * from b_ltd where LtdNo='80002'").Count)
        Finally
            Ui.Run(Sub()
                       App.AddLtd.Close()
                       App.custMang.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_ltd where LtdNo in ('80001','80002')")
        End Try
    End Sub

    <Fact>
    Public Sub EditOnACompanyRowOpensItFilledAndSavesTheChangeWithItsContacts()
        Database.Exec("delete from b_ltd where LtdNo in ('80011','80012')")
        Database.Exec("delete from b_LinkMan where ParentNo in ('80011','80012')")
        ' The seed fills every field the edit form shows, so the captured values can be checked
        ' one by one. One contact row and one b_bj row point at 80011 so their follow-up after a
        ' renumbering can be checked.
        Database.Exec("insert into b_ltd (bmName,ywName,LtdNo,LtdName,Tel1,Domain,CustLui,CustWay,CustSource) values (@p0,@p1,'80011','改前公司','5550111',@p2,@p3,@p4,'老客户')", Dept, Seller, Area, Lui, Trade)
        Database.Exec("insert into b_LinkMan (LinkManNo,LinkMan,ParentNo) values ('80011','改前联系','80011')")
        Database.Exec("insert into b_bj (客户类别,客户编号,收货单位,单号) values ('公司客户','80011','改前公司','T80011')")
        ' The values are captured inside the modal callback and asserted only after Shows returns,
        ' while the form is already closed.
        Dim filled As String() = Nothing
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.客户管理MToolStripMenuItem.PerformClick()
                       Assert.True(ChooseRow(App.custMang.dtgView, "客户编号", "80011"))
                   End Sub)
            ' ToolStripButton5 opens EditLtdCust modally for the current row. Shows returns what
            ' the save reported.
            Assert.Equal("修改完成......", Shows(Of EditLtdCust)(Sub() App.custMang.ToolStripButton5.PerformClick(),
                                                            Sub(f)
                                                                filled = {f.cmbBm.Text, f.cmbYeWu.Text, f.txtCustNo.Text, f.txtLtdName.Text, f.txtTel1.Text, f.cmbDomain.Text, f.cmbCustLui.Text, f.cmbCustWay.Text, f.cmbSource.Text}
                                                                f.txtCustNo.Text = "80012"
                                                                f.txtLtdName.Text = "改后公司"
                                                                f.btnSave.PerformClick()
                                                            End Sub))
            Assert.Equal({Dept, Seller, "80011", "改前公司", "5550111", Area, Lui, Trade, "老客户"}, filled)
            Assert.Equal("改后公司", Database.Rows("select LtdName from b_ltd where LtdNo='80012'")(0)(0).ToString.Trim)
            ' Changing the number moves the company: the old number must be gone, not duplicated.
            Assert.Equal(0, Database.Rows("select * from b_ltd where LtdNo='80011'").Count)
            ' The contact's ParentNo follows the company to its new number.
            Assert.Equal("80012", Database.Rows("select ParentNo from b_LinkMan where LinkManNo='80011'")(0)(0).ToString.Trim)
            ' The b_bj row's receiving-unit name follows the company's new name.
            Assert.Equal("改后公司", Database.Rows("select 收货单位 from b_bj where 单号='T80011'")(0)(0).ToString.Trim)
        Finally
            Ui.Run(Sub()
                       App.custMang.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_ltd where LtdNo in ('80011','80012')")
            Database.Exec("delete from b_LinkMan where LinkManNo='80011'")
            Database.Exec("delete from b_bj where 单号='T80011'")
        End Try
    End Sub

    ''' <summary>
    ''' Fills every field the Individual save checks. The department is picked before the
    ''' salesperson, as in FillLtd.
    ''' </summary>
    Private Shared Sub FillIndividual(ByVal f As Individual, ByVal no As String, ByVal name As String)
        Pick(f.cmbBMof, Dept)
        Pick(f.cmbOperationOf, Seller)
        f.txtCustNo.Text = no
        f.txtLinkmanName.Text = name
        f.txtTel1.Text = "13900000001"
        Pick(f.cmbDomain, Area)
        Pick(f.cmbCustLui, Lui)
        Pick(f.cmbCustWay, Trade)
    End Sub

    <Fact>
    Public Sub AnIndividualCustomerEnteredInIndividualIsListedInCustMang()
        Database.Exec("delete from b_Individual where LinkManName like '新增个人%'")
        ' Same numbering rule as the company test, over b_Individual and padded to infNoLong.
        Dim no As String = NextNo("select max(cast(LinkManNo as int)) from b_Individual", infNoLong)
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.客户管理MToolStripMenuItem.PerformClick()
                       App.custMang.ToolStripButton4.PerformClick()
                       ' Double-clicking the number box asks the form for the next free number,
                       ' which must match the one computed above.
                       Raise(App.Individual.txtCustNo, "OnDoubleClick")
                       Assert.Equal(no, App.Individual.txtCustNo.Text)
                       FillIndividual(App.Individual, no, "新增个人乙")
                   End Sub)
            Assert.Equal("保存完成......", Ui.Said(Sub() App.Individual.btnSave.PerformClick()))
            Dim row As DataRow = Database.Rows("select * from b_Individual where LinkManNo=@p0", no)(0)
            ' The department and salesperson are expected twice, in bmName/ywName and again in
            ' BMof/OperationOf.
            Assert.Equal({Dept, Seller, "新增个人乙", "13900000001", Area, Lui, Trade, Dept, Seller},
                         {row("bmName"), row("ywName"), row("LinkManName"), row("Tel1"), row("Domain"), row("CustLui"), row("CustWay"), row("BMof"), row("OperationOf")}.Select(Function(v) v.ToString.Trim))
            Ui.Run(Sub()
                       ' After the save, custMang's grid must be bound to the source whose
                       ' ToString is "temp_inf" before the new number is searched for.
                       Assert.Equal("temp_inf", App.custMang.dtgView.DataSource.ToString)
                       Assert.True(ChooseRow(App.custMang.dtgView, "客户编号", no))
                   End Sub)
        Finally
            Ui.Run(Sub()
                       App.Individual.Close()
                       App.custMang.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_Individual where LinkManNo=@p0", no)
        End Try
    End Sub

    <Fact>
    Public Sub IndividualRefusesAMissingNameAndADuplicateNumber()
        Database.Exec("delete from b_Individual where LinkManNo in ('80021','80022')")
        ' 80021 is the existing individual for the duplicate-number check. 80022 is the number
        ' that must never be written.
        Database.Exec("insert into b_Individual (LinkManNo,LinkManName) values ('80021','已有个人')")
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.新个人客户IToolStripMenuItem.PerformClick()
                       FillIndividual(App.Individual, "80022", "")
                   End Sub)
            ' With the name empty the name check fires first. Only after a name is given does the
            ' number check run.
            Assert.Equal("请输入客户姓名......", Ui.Said(Sub() App.Individual.btnSave.PerformClick()))
            Ui.Run(Sub()
                       App.Individual.txtLinkmanName.Text = "另一个人"
                       App.Individual.txtCustNo.Text = "80021"
                   End Sub)
            Assert.Equal("此客户编号已存在......", Ui.Said(Sub() App.Individual.btnSave.PerformClick()))
            ' Only the seeded 80021 row may exist; neither refused save wrote anything.
            Assert.Equal(1, Database.Rows("select * from b_Individual where LinkManNo in ('80021','80022')").Count)
        Finally
            Ui.Run(Sub()
                       App.Individual.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_Individual where LinkManNo in ('80021','80022')")
        End Try
    End Sub

    <Fact>
    Public Sub EditOnAnIndividualRowOpensItFilledAndSavesTheChange()
        Database.Exec("delete from b_Individual where LinkManNo in ('80031','80032')")
        Database.Exec("insert into b_Individual (bmName,ywName,LinkManNo,LinkManName,Tel1,Domain,CustLui,CustWay,BMof,OperationOf) values (@p0,@p1,'80031','改前个人','5550131',@p2,@p3,@p4,@p0,@p1)", Dept, Seller, Area, Lui, Trade)
        ' A b_tel row points at 80031 so the renumbering can be seen reaching that table.
        Database.Exec("insert into b_tel (CustLui,CustNo,CustName,No) values ('个人类型','80031','改前个人','T80031')")
        Dim filled As String() = Nothing
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.客户管理MToolStripMenuItem.PerformClick()
                       ' Selecting the Individual node switches custMang's grid to individuals.
                       ' Without it the grid shows companies and ChooseRow would not find 80031.
                       App.custMang.treView.SelectedNode = App.custMang.treView.Nodes("root").Nodes("Individual")
                       Assert.True(ChooseRow(App.custMang.dtgView, "客户编号", "80031"))
                   End Sub)
            ' The same edit button opens EditPopCust, not EditLtdCust, when the current row is an
            ' individual.
            Assert.Equal("修改完成......", Shows(Of EditPopCust)(Sub() App.custMang.ToolStripButton5.PerformClick(),
                                                            Sub(f)
                                                                filled = {f.cmbBMof.Text, f.cmbOperationOf.Text, f.txtCustNo.Text, f.txtLinkmanName.Text, f.txtTel1.Text, f.cmbDomain.Text, f.cmbCustLui.Text, f.cmbCustWay.Text}
                                                                f.txtCustNo.Text = "80032"
                                                                f.txtLinkmanName.Text = "改后个人"
                                                                f.btnSave.PerformClick()
                                                            End Sub))
            Assert.Equal({Dept, Seller, "80031", "改前个人", "5550131", Area, Lui, Trade}, filled)
            Assert.Equal("改后个人", Database.Rows("select LinkManName from b_Individual where LinkManNo='80032'")(0)(0).ToString.Trim)
            Assert.Equal(0, Database.Rows("select * from b_Individual where LinkManNo='80031'").Count)
            ' b_tel's CustNo follows the individual to its new number.
            Assert.Equal("80032", Database.Rows("select CustNo from b_tel where No='T80031'")(0)(0).ToString.Trim)
        Finally
            Ui.Run(Sub()
                       App.custMang.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_Individual where LinkManNo in ('80031','80032')")
            Database.Exec("delete from b_tel where No='T80031'")
        End Try
    End Sub

    <Fact>
    Public Sub CustMangsTreeFiltersTheListsAndARowShowsItsContacts()
        Database.Exec("delete from b_ltd where LtdNo in ('80041','80042','80043')")
        Database.Exec("delete from b_Individual where LinkManNo='80044'")
        Database.Exec("delete from b_LinkMan where ParentNo='80041'")
        ' 80041 has both the category and the area, 80042 only the category, 80043 only the area,
        ' and 80044 is an individual with both. Each node below should therefore match a known
        ' set.
        Database.Exec("insert into b_ltd (LtdNo,LtdName,CustLui,Domain) values ('80041','树甲公司',@p0,@p1)", Lui, Area)
        Database.Exec("insert into b_ltd (LtdNo,LtdName,CustLui,Domain) values ('80042','树乙公司',@p0,'')", Lui)
        Database.Exec("insert into b_ltd (LtdNo,LtdName,CustLui,Domain) values ('80043','树丙公司','',@p0)", Area)
        Database.Exec("insert into b_Individual (LinkManNo,LinkManName,CustLui,Domain) values ('80044','树丁个人',@p0,@p1)", Lui, Area)
        ' Both contacts belong to 80041. The individual 80044 has none, which gives the "0" count
        ' below.
        Database.Exec("insert into b_LinkMan (LinkManNo,LinkMan,ParentNo) values ('80041','树联系甲','80041'),('80042','树联系乙','80041')")
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.ToolStripButton3.PerformClick()
                       Dim c As custMang = App.custMang, tree As TreeView = App.custMang.treView
                       ' Node keys are "ltd" or "Ind" followed by the category name, then "area"
                       ' followed by the area name beneath them.
                       Dim ltdLui As TreeNode = tree.Nodes("root").Nodes("ltd").Nodes("ltd" & Lui)
                       tree.SelectedNode = ltdLui
                       ' A category node lists the companies of that category regardless of area:
                       ' 80041 and 80042, not 80043.
                       Assert.Equal({"80041", "80042"}, Numbers(c.dtgView, "客户编号"))
                       ' lb1 reports the count of the current list, 2 here.
                       Assert.Equal("当前符合条件的公司类型客户有：2条。", c.lb1.Text)
                       tree.SelectedNode = ltdLui.Nodes("area" & Area)
                       ' The area node under a category narrows to companies matching both,
                       ' leaving only 80041.
                       Assert.Equal({"80041"}, Numbers(c.dtgView, "客户编号"))
                       Assert.True(ChooseRow(c.dtgView, "客户编号", "80041"))
                       ' Entering a company row loads its contacts, matched by ParentNo, into
                       ' dtgView2, and lb2 counts them.
                       Assert.Equal({"80041", "80042"}, Numbers(c.dtgView2, "联系人编号"))
                       Assert.Equal("当前的联系人有2人", c.lb2.Text)
                       tree.SelectedNode = tree.Nodes("root").Nodes("Individual").Nodes("Ind" & Lui).Nodes("area" & Area)
                       Assert.Equal({"80044"}, Numbers(c.dtgView, "客户编号"))
                       Assert.Equal("当前符合条件的个人类型客户有：1条。", c.lb1.Text)
                       Assert.True(ChooseRow(c.dtgView, "客户编号", "80044"))
                       ' An individual row gives an empty contact list, counted as 0 in lb2.
                       Assert.Equal("当前的联系人有0人", c.lb2.Text)
                       tree.SelectedNode = tree.Nodes("root").Nodes("ltd")
                       ' The ltd root node lists every company in the database, so only the
                       ' inclusion of the three seeded numbers can be asserted.
                       Assert.Subset(New HashSet(Of String)(Numbers(c.dtgView, "客户编号")), New HashSet(Of String)({"80041", "80042", "80043"}))
                   End Sub)
        Finally
            Ui.Run(Sub()
                       App.custMang.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_ltd where LtdNo in ('80041','80042','80043')")
            Database.Exec("delete from b_Individual where LinkManNo='80044'")
            Database.Exec("delete from b_LinkMan where ParentNo='80041'")
        End Try
    End Sub

    <Fact>
    Public Sub DeletingACompanyTakesItsContactsWhileAContactOrAnIndividualGoesAlone()
        Database.Exec("delete from b_ltd where LtdNo in ('80051','80053')")
        Database.Exec("delete from b_Individual where LinkManNo='80054'")
        Database.Exec("delete from b_LinkMan where ParentNo in ('80051','80053')")
        Database.Exec("insert into b_ltd (LtdNo,LtdName,CustLui) values ('80051','删甲公司',@p0),('80053','删乙公司',@p0)", Lui)
        Database.Exec("insert into b_Individual (LinkManNo,LinkManName,CustLui) values ('80054','删丙个人',@p0)", Lui)
        ' 80051 owns contacts 80051 and 80052, and 80053 owns 80053 and 80055. This lets a company
        ' deletion and a single-contact deletion be told apart.
        Database.Exec("insert into b_LinkMan (LinkManNo,LinkMan,ParentNo) values ('80051','删联系甲','80051'),('80052','删联系乙','80051'),('80053','删联系丙','80053'),('80055','删联系丁','80053')")
        Dim c As custMang = Nothing
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.客户管理MToolStripMenuItem.PerformClick()
                       c = App.custMang
                       c.treView.SelectedNode = c.treView.Nodes("root").Nodes("ltd").Nodes("ltd" & Lui)
                       Assert.True(ChooseRow(c.dtgView, "客户编号", "80051"))
                   End Sub)
            ' Ui.Reply answers the confirmation. With No, the prompt is still shown but the
            ' company must stay.
            Ui.Reply = DialogResult.No
            Assert.Equal("确定要删除所选定的记录吗？......", Ui.Said(Sub() c.删除DToolStripMenuItem.PerformClick()))
            Assert.Equal(1, Database.Rows("select * from b_ltd where LtdNo='80051'").Count)
            Ui.Reply = DialogResult.Yes
            ' Yes is still in force for the rest of the test, so each later delete goes through
            ' without a refusal.
            Ui.Said(Sub() c.删除DToolStripMenuItem.PerformClick())
            Assert.Equal(0, Database.Rows("select * from b_ltd where LtdNo='80051'").Count)
            ' Deleting a company also deletes every contact whose ParentNo is its number.
            Assert.Equal(0, Database.Rows("select * from b_LinkMan where ParentNo='80051'").Count)
            ' Each company deletion writes a b_SqlLog entry naming the company.
            Assert.Equal(1, Database.Rows("select * from b_SqlLog where 操作内容 like '删除公司客户［删甲公司］%'").Count)
            Ui.Run(Sub()
                       ' After the deletion the grid is refreshed under the same category node,
                       ' leaving only 80053.
                       Assert.Equal({"80053"}, Numbers(c.dtgView, "客户编号"))
                       Assert.True(ChooseRow(c.dtgView, "客户编号", "80053"))
                       ' The contact row is chosen in dtgView2 so the contact-delete item acts on
                       ' contact 80053.
                       Assert.True(ChooseRow(c.dtgView2, "联系人编号", "80053"))
                   End Sub)
            ' ToolStripMenuItem5 deletes only the selected contact. Its sibling 80055 and the
            ' company itself remain.
            Ui.Said(Sub() c.ToolStripMenuItem5.PerformClick())
            Assert.Equal({"80055"}, Database.Rows("select LinkManNo from b_LinkMan where ParentNo='80053'").Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim))
            Assert.Equal(1, Database.Rows("select * from b_ltd where LtdNo='80053'").Count)
            Ui.Run(Sub()
                       Assert.Equal({"80055"}, Numbers(c.dtgView2, "联系人编号"))
                       ' Switching to the individual category node puts 80054 in the grid for the
                       ' last deletion.
                       c.treView.SelectedNode = c.treView.Nodes("root").Nodes("Individual").Nodes("Ind" & Lui)
                       Assert.True(ChooseRow(c.dtgView, "客户编号", "80054"))
                   End Sub)
            Ui.Said(Sub() c.删除DToolStripMenuItem.PerformClick())
            Assert.Equal(0, Database.Rows("select * from b_Individual where LinkManNo='80054'").Count)
            ' 80054 was the only individual in this category, so the grid must be empty
            ' afterwards.
            Ui.Run(Sub() Assert.Equal(0, c.dtgView.Rows.Count))
        Finally
            ' Reply is reset to Yes so a failure after the No step cannot leave later tests
            ' declining every prompt.
            Ui.Reply = DialogResult.Yes
            Ui.Run(Sub()
                       App.custMang.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_ltd where LtdNo in ('80051','80053')")
            Database.Exec("delete from b_Individual where LinkManNo='80054'")
            Database.Exec("delete from b_LinkMan where ParentNo in ('80051','80053')")
        End Try
    End Sub

    <Fact>
    Public Sub PrintPreviewsTheSelectedCompanyOrEveryListedIndividual()
        Database.Exec("delete from b_ltd where LtdNo in ('80061','80062')")
        Database.Exec("delete from b_Individual where LinkManNo in ('80063','80064')")
        Dim ltd As String() = {Dept, Seller, "80061", "印甲公司", "印路1号", "5550161", "5550162", "5550163", "5550164", "200061", "a@b.cn", "www.a.cn", Area, Lui, Trade, "展会", "意向", "工行", "6222", "备注甲"}
        ' The placeholders @p0 to @p19 bind the 20 values in order to b_ltd's columns with no
        ' column list. The rendered row below must repeat them in the same order.
        Database.Exec("insert into b_ltd values (" & String.Join(",", Enumerable.Range(0, 20).Select(Function(i) "@p" & i)) & ")", ltd)
        Database.Exec("insert into b_ltd (LtdNo,LtdName,CustLui) values ('80062','印乙公司',@p0)", Lui)
        Database.Exec("insert into b_Individual (bmName,ywName,LinkManNo,LinkManName,Tel1,CustLui,BMof,OperationOf) values (@p0,@p1,'80063','印丙个人','5550165',@p2,@p0,@p1),(@p0,@p1,'80064','印丁个人','5550166',@p2,@p0,@p1)", Dept, Seller, Lui)
        ' The report's ltdName parameter is expected to carry GetLtdName's value.
        Dim title As String = New sqlset().GetLtdName(), text As String = Nothing
        Dim c As custMang = Nothing
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.客户管理MToolStripMenuItem.PerformClick()
                       c = App.custMang
                       c.treView.SelectedNode = c.treView.Nodes("root").Nodes("ltd").Nodes("ltd" & Lui)
                       Assert.True(ChooseRow(c.dtgView, "客户编号", "80061"))
                   End Sub)
            ' With one grid row selected, printing first reports how many records are chosen.
            ' RenderText runs inside the callback because the preview form is closed right after.
            Assert.Equal("您当前选择要打印的记录有：1条。" & vbCr & vbCr & "不选择将打印当前显示的所有记录。",
                         Shows(Of logPrint)(Sub() c.ToolStripButton6.PerformClick(), Sub(f) text = f.rptView.ReportSource.RenderText()))
            Dim lines As String() = text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            ' The first line names the report file and the second gives the ltdName parameter; the
            ' third line is skipped.
            Assert.Equal({"[RptCustLtd.rpt]", "ltdName: " & title}, lines.Take(2))
            ' The selected company alone is printed: one tab-separated line equal to the inserted
            ' values.
            Assert.Equal({String.Join(vbTab, ltd)}, lines.Skip(3))
            Ui.Run(Sub()
                       c.treView.SelectedNode = c.treView.Nodes("root").Nodes("Individual").Nodes("Ind" & Lui)
                       ' Clearing the selection makes printing fall back to every listed row. No
                       ' count message is shown, so Ui.Said returns "".
                       c.dtgView.ClearSelection()
                   End Sub)
            Assert.Equal("", Shows(Of logPrint)(Sub() c.打印PToolStripMenuItem.PerformClick(), Sub(f) text = f.rptView.ReportSource.RenderText()))
            lines = text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal("[RptCustPop.rpt]", lines(0))
            ' The third tab-separated field of each data line is the customer number. Both
            ' individuals of the category are printed.
            Assert.Equal({"80063", "80064"}, lines.Skip(3).Select(Function(l) l.Split(vbTab)(2)).OrderBy(Function(n) n))
            ' The data line for 80063 starts with department, salesperson, number, name, an empty
            ' field and the phone.
            Assert.StartsWith(String.Join(vbTab, {Dept, Seller, "80063", "印丙个人", "", "5550165"}), lines.Skip(3).Single(Function(l) l.Contains("80063")))
            ' The first data line ends with the category, six empty fields, then the department
            ' and salesperson again.
            Assert.EndsWith(String.Join(vbTab, {Lui, "", "", "", "", "", "", Dept, Seller}), lines(3))
        Finally
            Ui.Run(Sub()
                       App.custMang.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_ltd where LtdNo in ('80061','80062')")
            Database.Exec("delete from b_Individual where LinkManNo in ('80063','80064')")
        End Try
    End Sub

    <Fact>
    Public Sub CustMangRefusesWhatTheUserHasNoRightFor()
        Database.Exec("delete from b_users where UserName='custgate'")
        Database.Exec("delete from b_set where UserName='custgate'")
        ' The user gets no b_set rows, so every right looked up for it is missing until one is
        ' granted below.
        Database.Exec("insert into b_users (UserNo,UserName,ID) values ('971','custgate','201')")
        Database.Exec("delete from b_ltd where LtdNo='80071'")
        Database.Exec("insert into b_ltd (LtdNo,LtdName,CustLui) values ('80071','权限公司',@p0)", Lui)
        Dim opened As Boolean = False
        ' The handler is registered before any click, so an EditLtdCust that does open is flagged
        ' and closed instead of blocking the test.
        Ui.WhenShown(Of EditLtdCust)(Sub(f)
                                         opened = True
                                         f.Close()
                                     End Sub)
        Try
            ' SystemLoginName is global state. It is put back to "admin" in Finally so other tests
            ' run with full rights.
            SystemLoginName = "custgate"
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.客户管理MToolStripMenuItem.PerformClick()
                       Dim c As custMang = App.custMang
                       c.treView.SelectedNode = c.treView.Nodes("root").Nodes("ltd").Nodes("ltd" & Lui)
                       Assert.True(ChooseRow(c.dtgView, "客户编号", "80071"))
                       c.ToolStripButton5.PerformClick()
                       ' A refusal is written to Main's status bar, and no form or dialog opens.
                       Assert.Equal("您没有［修改客户信息］的权限......", App.Main.StatMessage.Text)
                       c.ToolStripButton6.PerformClick()
                       Assert.Equal("您没有［打印客户信息］的权限......", App.Main.StatMessage.Text)
                       c.ToolStripButton1.PerformClick()
                       Assert.Equal("您没有［新建公司客户］的权限......", App.Main.StatMessage.Text)
                       ' A refused new-company click must leave no AddLtd form behind.
                       Assert.True(Gone(App.m_AddLtd))
                       App.Main.ToolStripMenuItem9.PerformClick()
                       Assert.Equal("您没有［新建公司客户联系人］的权限......", App.Main.StatMessage.Text)
                       ' The contact entry is refused from Main as well, and no linkman form is
                       ' left.
                       Assert.True(Gone(App.m_linkman))
                       c.删除DToolStripMenuItem.PerformClick()
                       ' The delete refusal message is compared exactly as the code writes it,
                       ' with seven dots.
                       Assert.Equal("您没有［删除客户信息］的权限.......", App.Main.StatMessage.Text)
                   End Sub)
            ' The edit refusal must not have reached EditLtdCust at all.
            Assert.False(opened)
            Assert.Equal(1, Database.Rows("select * from b_ltd where LtdNo='80071'").Count)
            ' Granting DelCust with '是' takes effect on the next click without reopening custMang.
            ' The right is therefore read at click time.
            Database.Exec("insert into b_set (UserName,SystemStr,YesOrNo) values ('custgate','DelCust','是')")
            ' The row chosen earlier is still current, so this delete removes 80071.
            Ui.Said(Sub() App.custMang.删除DToolStripMenuItem.PerformClick())
            Assert.Equal(0, Database.Rows("select * from b_ltd where LtdNo='80071'").Count)
        Finally
            SystemLoginName = "admin"
            Ui.Run(Sub()
                       App.custMang.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_ltd where LtdNo='80071'")
            Database.Exec("delete from b_users where UserName='custgate'")
            Database.Exec("delete from b_set where UserName='custgate'")
        End Try
    End Sub

    <Fact>
    Public Sub ANewContactOfTheSelectedCompanyIsNumberedAndKeepsItsBirthdayReminder()
        Database.Exec("delete from b_ltd where LtdNo='80081'")
        Database.Exec("delete from b_LinkMan where ParentNo='80081'")
        Database.Exec("insert into b_ltd (LtdNo,LtdName,CustLui) values ('80081','联系公司',@p0)", Lui)
        ' The cast in NextNo's query matters here. As text, '9' would be the maximum; as numbers
        ' 80081 is, so the next number is 80082 padded to linkmanNoLong.
        Database.Exec("insert into b_LinkMan (LinkManNo,LinkMan,ParentNo) values ('9','旧联系九','80081'),('80081','旧联系甲','80081')")
        Dim no As String = NextNo("select max(cast(LinkManNo as int)) from b_LinkMan", linkmanNoLong)
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.客户管理MToolStripMenuItem.PerformClick()
                       App.custMang.treView.SelectedNode = App.custMang.treView.Nodes("root").Nodes("ltd").Nodes("ltd" & Lui)
                       Assert.True(ChooseRow(App.custMang.dtgView, "客户编号", "80081"))
                       ' With a company row current, ToolStripMenuItem9 opens linkman already
                       ' holding that company's number and name.
                       App.Main.ToolStripMenuItem9.PerformClick()
                       Dim f As linkman = App.linkman
                       Assert.Equal({"80081", "联系公司"}, {f.txtLtdNo.Text, f.txtLtdName.Text})
                       Raise(f.txtLinkmanNo, "OnDoubleClick")
                       Assert.Equal(no, f.txtLinkmanNo.Text)
                       f.txtLinkmanName.Text = "生日联系人"
                       f.cmbZhiwu.Text = "经理"
                       f.cmbBM.Text = "采购部"
                       f.txtTel1.Text = "0215550181"
                       ' Checking the box is what makes the save store the reminder marker in
                       ' Remind.
                       f.chkBirthday.Checked = True
                       f.dtpBirthday.Value = New Date(1980, 5, 3)
                   End Sub)
            Assert.Equal("保存完成......", Ui.Said(Sub() App.linkman.btnSave.PerformClick()))
            Dim row As DataRow = Database.Rows("select * from b_LinkMan where LinkManNo=@p0", no)(0)
            Assert.Equal({"生日联系人", "经理", "采购部", "80081", "提醒"}, {row("LinkMan"), row("ZhiWu"), row("Bm"), row("ParentNo"), row("Remind")}.Select(Function(v) v.ToString.Trim))
            ' The stored birthday carries a 9:00 time, not midnight.
            Assert.Equal(New Date(1980, 5, 3, 9, 0, 0), row("Birthday"))
            Ui.Run(Sub()
                       ' After saving, the form clears the contact number and unchecks the
                       ' birthday box.
                       Assert.Equal({"", False}, {App.linkman.txtLinkmanNo.Text, App.linkman.chkBirthday.Checked})
                       ' Choosing the company again reloads dtgView2, which must now list the new
                       ' contact.
                       Assert.True(ChooseRow(App.custMang.dtgView, "客户编号", "80081"))
                       Assert.Contains(no, Numbers(App.custMang.dtgView2, "联系人编号"))
                   End Sub)
        Finally
            Ui.Run(Sub()
                       App.linkman.Close()
                       App.custMang.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_ltd where LtdNo='80081'")
            Database.Exec("delete from b_LinkMan where ParentNo='80081'")
        End Try
    End Sub

    <Fact>
    Public Sub LinkmanRefusesAnUnknownCompanyOrADuplicateNumberAndAsksOnADuplicateName()
        Database.Exec("delete from b_ltd where LtdNo='80091'")
        Database.Exec("delete from b_LinkMan where ParentNo='80091'")
        Database.Exec("insert into b_ltd (LtdNo,LtdName) values ('80091','父选公司')")
        Database.Exec("insert into b_LinkMan (LinkManNo,LinkMan,ParentNo) values ('80091','重名联系','80091')")
        Dim f As linkman = Nothing
        Try
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.ToolStripMenuItem9.PerformClick()
                       f = App.linkman
                       ' An unknown company number is typed, and losing focus validates it. The
                       ' refusal goes to the ErrorProvider, not a message box.
                       f.txtLtdNo.Text = "80099X"
                       Raise(f.txtLtdNo, "OnLostFocus")
                       Assert.Equal("没有此公司编号，请重新输入......", f.ErrPro.GetError(f.txtLtdNo))
                       f.txtLinkmanNo.Text = "80091"
                       f.txtLinkmanName.Text = "重名联系"
                       f.cmbZhiwu.Text = "职员"
                       f.cmbBM.Text = "市场部"
                       f.txtTel1.Text = "0215550191"
                   End Sub)
            ' With the company number refused, no company name is filled, and the save stops at
            ' that check.
            Assert.Equal("请选择公司名称......", Ui.Said(Sub() f.btnSave.PerformClick()))
            Assert.Equal("", Shows(Of selecust)(Sub() f.选择父客户ToolStripMenuItem.PerformClick(),
                                                Sub(s)
                                                    ' Opened from linkman, selecust offers only the
                                                    ' company kind.
                                                    Assert.Equal({"公司客户"}, s.cmblui.Items.Cast(Of String))
                                                    s.txtCustName.Text = "父选"
                                                    s.btnSeek.PerformClick()
                                                    ' Double-clicking the found row fills linkman's
                                                    ' company number and name, as the next assertion
                                                    ' checks.
                                                    PickRow(s, "80091")
                                                End Sub))
            Ui.Run(Sub() Assert.Equal({"80091", "父选公司"}, {f.txtLtdNo.Text, f.txtLtdName.Text}))
            ' The contact number check runs before the name check. 80091 is taken, so the save
            ' stops here.
            Assert.Equal("此联系人编号已存在......", Ui.Said(Sub() f.btnSave.PerformClick()))
            Ui.Run(Sub() f.txtLinkmanNo.Text = "80092")
            ' With a free number the duplicate name only raises a question. Answering No saves
            ' nothing.
            Ui.Reply = DialogResult.No
            Assert.Equal("此联系人已存在,存在重名，要继续保存吗？", Ui.Said(Sub() f.btnSave.PerformClick()))
            Assert.Equal(0, Database.Rows("select * from b_LinkMan where LinkManNo='80092'").Count)
            Ui.Reply = DialogResult.Yes
            ' Answering Yes saves. Ui.Said joins the question and the save message with vbLf.
            Assert.Equal("此联系人已存在,存在重名，要继续保存吗？" & vbLf & "保存完成......", Ui.Said(Sub() f.btnSave.PerformClick()))
            Assert.Equal("80091", Database.Rows("select ParentNo from b_LinkMan where LinkManNo='80092'")(0)(0).ToString.Trim)
        Finally
            Ui.Reply = DialogResult.Yes
            Ui.Run(Sub()
                       App.linkman.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_ltd where LtdNo='80091'")
            Database.Exec("delete from b_LinkMan where ParentNo='80091'")
        End Try
    End Sub

    ''' <summary>In selecust: lists the kind of customer by number and name parts, and returns the numbers found.</summary>
    Private Shared Function Seek(ByVal s As selecust, ByVal kind As String, ByVal no As String, ByVal name As String) As String()
        ' The kind is set before the number and name parts, and all three are read when btnSeek is
        ' clicked.
        s.cmblui.Text = kind
        s.txtCustNO.Text = no
        s.txtCustName.Text = name
        s.btnSeek.PerformClick()
        ' Only the number column is returned, sorted, so callers can compare it with a fixed
        ' array.
        Return Numbers(s.dtgView, "客户编号")
    End Function

    ''' <summary>In selecust: double-clicks the row of that number.</summary>
    Private Shared Sub PickRow(ByVal s As selecust, ByVal no As String)
        Assert.True(ChooseRow(s.dtgView, "客户编号", no))
        ' OnCellDoubleClick is protected on DataGridView. It is found through the grid's runtime
        ' type and invoked for column 0 of the row ChooseRow made current.
        s.dtgView.GetType().GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(s.dtgView, {New DataGridViewCellEventArgs(0, s.dtgView.CurrentRow.Index)})
    End Sub

    <Fact>
    Public Sub SelecustFindsACustomerByPartsOfNumberAndNameForTheQuotationAndTheShipment()
        Database.Exec("delete from b_ltd where LtdNo in ('80101','80102')")
        Database.Exec("delete from b_Individual where LinkManNo='80103'")
        Database.Exec("insert into b_ltd (LtdNo,LtdName) values ('80101','选甲公司'),('80102','选乙公司')")
        Database.Exec("insert into b_Individual (LinkManNo,LinkManName) values ('80103','选丙个人')")
        ' SystemBM is global. It is saved here and restored in Finally.
        Dim bm As String = SystemBM
        Try
            SystemBM = Dept
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.新电话记录tToolStripMenuItem.PerformClick()
                       App.TelUse.Close()
                       App.Main.ToolStripMenuItem18.PerformClick()
                       ' Focus is put on the number box before selecust is opened from the
                       ' quotation form.
                       App.bj.txtCustNO.Focus()
                   End Sub)
            Shows(Of selecust)(Sub() App.bj.ToolStripButton11.PerformClick(),
                               Sub(s)
                                   ' Other companies may also match the name part, so only
                                   ' inclusion of the two seeded ones is checked.
                                   Assert.Subset(New HashSet(Of String)(Seek(s, "公司客户", "", "选")), New HashSet(Of String)({"80101", "80102"}))
                                   ' The individual 80103 is not listed under the company kind
                                   ' even though its name matches.
                                   Assert.DoesNotContain("80103", Seek(s, "公司客户", "", "选"))
                                   ' The number and name parts must both match: "8010" fits both
                                   ' companies, but only 80102 contains "乙".
                                   Assert.Equal({"80102"}, Seek(s, "公司客户", "8010", "乙"))
                                   ' A number part from the middle of a number, "0103", still
                                   ' finds 80103.
                                   Assert.Equal({"80103"}, Seek(s, "个人客户", "0103", ""))
                                   Assert.Equal({"80101"}, Seek(s, "公司客户", "", "选甲"))
                                   PickRow(s, "80101")
                               End Sub)
            Ui.Run(Sub()
                       ' The pick fills the quotation's kind, number and name.
                       Assert.Equal({"公司客户", "80101", "选甲公司"}, {App.bj.cmbLui.Text, App.bj.txtCustNO.Text, App.bj.txtCustName.Text})
                       Assert.True(Gone(App.m_TelUse))
                       App.bj.Close()
                       App.Main.出货单据CToolStripMenuItem.PerformClick()
                       App.out.txtCustName.Focus()
                   End Sub)
            Shows(Of selecust)(Sub() App.out.ToolStripButton11.PerformClick(),
                               Sub(s)
                                   Seek(s, "个人客户", "", "选丙")
                                   ' From the shipment form the same double-click fills that
                                   ' form's kind, number and name instead.
                                   PickRow(s, "80103")
                               End Sub)
            Ui.Run(Sub() Assert.Equal({"个人客户", "80103", "选丙个人"}, {App.out.cmbLui.Text, App.out.txtCustNO.Text, App.out.txtCustName.Text}))
        Finally
            SystemBM = bm
            Ui.Run(Sub()
                       App.bj.Close()
                       App.out.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_ltd where LtdNo in ('80101','80102')")
            Database.Exec("delete from b_Individual where LinkManNo='80103'")
        End Try
    End Sub

    <Fact>
    Public Sub SelecustPutsThePickedCustomerOnItsTabOfTheCall()
        Database.Exec("delete from b_ltd where LtdNo='80111'")
        Database.Exec("delete from b_Individual where LinkManNo='80112'")
        Database.Exec("insert into b_ltd (LtdNo,LtdName) values ('80111','电选公司')")
        Database.Exec("insert into b_Individual (LinkManNo,LinkManName) values ('80112','电选个人')")
        Dim bm As String = SystemBM
        Try
            SystemBM = Dept
            Ui.Run(Sub()
                       App.Main.Show()
                       App.Main.新电话记录tToolStripMenuItem.PerformClick()
                   End Sub)
            Shows(Of selecust)(Sub() App.TelUse.选择客户CToolStripMenuItem.PerformClick(),
                               Sub(s)
                                   ' The search uses the full number with an empty name part.
                                   Seek(s, "个人客户", "80112", "")
                                   PickRow(s, "80112")
                               End Sub)
            ' An individual pick switches TabCust to index 1 and fills that tab's number and name
            ' boxes.
            Ui.Run(Sub() Assert.Equal({"1", "80112", "电选个人"}, {App.TelUse.TabCust.SelectedIndex.ToString, App.TelUse.txtinfNo.Text, App.TelUse.txtinfName.Text}))
            Shows(Of selecust)(Sub() App.TelUse.选择客户CToolStripMenuItem.PerformClick(),
                               Sub(s)
                                   Seek(s, "公司客户", "", "电选")
                                   PickRow(s, "80111")
                               End Sub)
            ' A company pick switches TabCust back to index 0 and fills the company tab's boxes.
            Ui.Run(Sub() Assert.Equal({"0", "80111", "电选公司"}, {App.TelUse.TabCust.SelectedIndex.ToString, App.TelUse.txtltdno.Text, App.TelUse.txtltdName.Text}))
        Finally
            SystemBM = bm
            Ui.Run(Sub()
                       App.TelUse.Close()
                       App.Main.Close()
                   End Sub)
            Database.Exec("delete from b_ltd where LtdNo='80111'")
            Database.Exec("delete from b_Individual where LinkManNo='80112'")
        End Try
    End Sub
End Class
