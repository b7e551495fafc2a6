Imports System.Reflection
Imports Tests.Documents

''' <summary>Quotations: 新报价单 (bj), its recall, void, print options and 报价单管理 (bjmang).</summary>
Public Class QuotationTests
    Implements IDisposable
    ''' <summary>
    ''' Department name used by most tests, paired with code "71" in each AsDept call so that it
    ''' matches the b_bm row the constructor inserts.
    ''' </summary>
    Private Const Dept As String = "报价一部"

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so this setup runs before every test and Dispose
    ''' runs after it.
    ''' </summary>
    Public Sub New()
        Database.Ready()
        ' Clears rows a run that never reached Dispose may have left, so the inserts below with
        ' fixed keys start from nothing.
        Dispose()
        ' Department 71's phone and fax come back as the sender's phone and fax in the print test;
        ' department 72 is the second department the list filter picks.
        Database.Exec("insert into b_bm (BmNo,BmName,Tel,Fax) values ('71','报价一部','0755-1111','0755-2222'),('72','报价二部','','')")
        ' Two salespeople in 报价一部 and one in 报价二部, so filtering the list by department or by
        ' salesperson gives different quotes.
        Database.Exec("insert into b_yewu (ywNo,ywName,bmName) values ('711','王报价','报价一部'),('712','李报价','报价一部'),('713','赵报价','报价二部')")
        ' 71001's phone and fax come back as the receiver's in the print test; 71002's name is
        ' what the customer filter "绿水" matches.
        Database.Exec("insert into b_ltd (LtdNo,LtdName,Tel1,Fax1) values ('71001','青山机械厂','020-3333','020-4444'),('71002','绿水贸易公司','','')")
        Database.Exec("insert into b_luibase (LuiNO,LuiName) values ('71001','报价测试类')")
        ' The units 台 and 个 come back in printed lines and picked lines.
        Database.Exec("insert into b_chanbase (ChanNO,ChanName,DW,luiname) values ('71101','齿轮泵','台','报价测试类'),('71102','密封圈','个','报价测试类')")
    End Sub

    ''' <summary>Removes this class's departments, staff, customers, products and quotations, which other tests' numbering would count.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Deletes by the same keys the constructor inserts.
        Database.Exec("delete from b_bm where BmName in ('报价一部','报价二部')")
        Database.Exec("delete from b_yewu where ywNo in ('711','712','713')")
        Database.Exec("delete from b_ltd where LtdNo in ('71001','71002')")
        Database.Exec("delete from b_luibase where LuiNO='71001'")
        Database.Exec("delete from b_chanbase where ChanNO in ('71101','71102')")
        ' Quotes are deleted by department name, so every quote saved under either department
        ' goes, including ones whose numbers a test never kept.
        Database.Exec("delete from b_bj where 发货单位 in ('报价一部','报价二部')")
    End Sub

    ''' <summary>Opens 新报价单 from Main's menu.</summary>
    Private Shared Sub OpenBj()
        Ui.Run(Sub()
                   App.Main.Show()
                   ' The tests then reach the window this opens through App.bj.
                   App.Main.ToolStripMenuItem18.PerformClick()
               End Sub)
    End Sub

    ''' <summary>Starts a new quote in the open bj, fills one line as a user types it, saves it and returns its number.</summary>
    Private Shared Function SaveQuote(ByVal custNo As String, ByVal product As String, ByVal qty As String, ByVal price As String, ByVal day As Date, ByVal seller As String) As String
        ' Set inside the lambda and read after it; it is taken from txtNO before the save click,
        ' so it is the number this quote was saved under.
        Dim no As String = Nothing
        ' Ui.Said returns the messages shown while the action ran, joined by line feeds, as the
        ' first test's two-message result shows.
        Dim said As String = Ui.Said(Sub()
                                         Dim f As bj = App.bj
                                         ' Starting a new quote first clears the previous one, so
                                         ' a fresh number and an empty first line are used.
                                         f.ToolStripButton1.PerformClick()
                                         ' Focus moves from the customer box to the grid as a
                                         ' user's would, so whatever the form does when the
                                         ' customer box is left runs before any line is typed.
                                         f.txtCustNO.Focus()
                                         f.txtCustNO.Text = custNo
                                         f.dtgView.Focus()
                                         ' Column 0 takes the product number, 3 the quantity and 4
                                         ' the unit price; the first test shows column 5 is the
                                         ' amount and 6 the unit cost.
                                         Type(f.dtgView, 0, 0, product)
                                         Type(f.dtgView, 0, 3, qty)
                                         Type(f.dtgView, 0, 4, price)
                                         f.cmbYeWu.Text = seller
                                         f.dtp1.Value = day
                                         ' Read before the save click, while the box still shows
                                         ' the number the new quote is being saved under.
                                         no = f.txtNO.Text
                                         f.ToolStripButton4.PerformClick()
                                     End Sub)
        ' Any other message, such as a validation list or a replace question, makes this fail, so
        ' a helper that returns has saved a new quote.
        Assert.Equal("保存完成......", said)
        Return no
    End Function

    ''' <summary>Runs 查询 in bjmang and returns the listed numbers.</summary>
    Private Shared Function Listed(ByVal m As bjmang) As String
        ' Returns the numbers in grid order, joined by commas, through Shown; an empty result
        ' means nothing matched.
        m.ToolStripButton3.PerformClick()
        Return Shown(m.dtgView1)
    End Function

    ''' <summary>Selects the listed quote with this number.</summary>
    Private Shared Sub Pick(ByVal m As bjmang, ByVal no As String)
        ' Compares trimmed text of the first column; First throws if the number isn't listed,
        ' which fails the test.
        Dim row As DataGridViewRow = m.dtgView1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value.ToString.Trim = no)
        ' Selecting by CurrentCell changes selection without mouse events; the test on clicked
        ' quotes uses Click for the mouse path.
        m.dtgView1.CurrentCell = row.Cells(0)
    End Sub

    <Fact>
    Public Sub ANewQuotationIsSavedWithItsLinesTotalAndReminderAfterASlipWindowClosed()
        ' Every test body runs through AsDept, which restores the department and closes the
        ' windows it opened even when an assert fails.
        AsDept(Dept, "71",
               Sub()
                   ' Registered before the pick button is clicked, so these handlers drive the
                   ' pick dialogs when the quote window opens them.
                   Ui.WhenShown(Of selecust)(Sub(f)
                                                 f.txtCustNO.Text = "71001"
                                                 f.btnSeek.PerformClick()
                                                 ' Double-clicking the one row found picks customer
                                                 ' 71001, whose name 青山机械厂 is asserted after the
                                                 ' pick.
                                                 DoubleClick(f.dtgView, 0)
                                             End Sub)
                   ' Searches for and selects product 71101, which should land as 齿轮泵 in the
                   ' current line.
                   Ui.WhenShown(Of selebase)(Sub(f)
                                                 f.txtNO.Text = "71101"
                                                 f.btnSeek.PerformClick()
                                                 f.btnSelect.PerformClick()
                                             End Sub)
                   ' A slip window opened and closed before must not count as open when a product is picked.
                   Ui.Run(Sub()
                              App.Main.Show()
                              App.Main.出货单据CToolStripMenuItem.PerformClick()
                              ' Closing leaves App.out as a window that existed and is closed,
                              ' which is the case the comment above describes.
                              App.out.Close()
                          End Sub)
                   OpenBj()
                   Dim said As String = Ui.Said(
                       Sub()
                           Dim f As bj = App.bj
                           ' With no saved quote for department 71, the first number is its code
                           ' followed by eight zeros.
                           Assert.Equal("7100000000", f.txtNO.Text)
                           f.txtCustNO.Focus()
                           ' The same button picks a customer while the customer box has focus
                           ' and, at the second click, a product while the grid has focus.
                           f.ToolStripButton11.PerformClick()
                           Assert.Equal("青山机械厂", f.txtCustName.Text)
                           f.dtgView.Focus()
                           f.dtgView.CurrentCell = f.dtgView.Rows(0).Cells(0)
                           f.ToolStripButton11.PerformClick()
                           Assert.Equal("齿轮泵", f.dtgView.Rows(0).Cells(1).Value)
                           Type(f.dtgView, 0, 3, "2.5")
                           Type(f.dtgView, 0, 4, "40")
                           ' Column 6 is the unit cost; it feeds the margin checked after the
                           ' third line is deleted.
                           Type(f.dtgView, 0, 6, "30")
                           f.ToolStripButton2.PerformClick()
                           Type(f.dtgView, 1, 0, "71102")
                           Type(f.dtgView, 1, 3, "5")
                           ' Typing the amount instead of the price: amount 50 on quantity 5
                           ' derives unit price 10, asserted two lines down.
                           Type(f.dtgView, 1, 5, "50")
                           Type(f.dtgView, 1, 6, "4")
                           Assert.Equal("密封圈", f.dtgView.Rows(1).Cells(1).Value)
                           ' 2.5 × 40 = 100 for the first line's amount.
                           Assert.Equal(100.0, f.dtgView.Rows(0).Cells(5).Value)
                           Assert.Equal(10.0, f.dtgView.Rows(1).Cells(4).Value)
                           f.ToolStripButton2.PerformClick()
                           Type(f.dtgView, 2, 0, "71101")
                           Type(f.dtgView, 2, 3, "1")
                           Type(f.dtgView, 2, 4, "7")
                           ' 100 + 50 + 7 = 157, shown as currency.
                           Assert.Equal(157.0.ToString("c"), f.txtJE.Text)
                           ' The last Type left the third line current, so that line is the one
                           ' deleted; the confirmation it asks is the first message in said.
                           f.删除当前行ToolStripMenuItem.PerformClick()
                           Assert.Equal(150.0.ToString("c"), f.txtJE.Text)
                           ' Margin is amount less quantity times unit cost: (100 − 2.5 × 30) +
                           ' (50 − 5 × 4) = 25 + 30 = 55.
                           Assert.Equal(55.0.ToString("c"), f.txtMl.Text)
                           f.cmbYeWu.SelectedIndex = f.cmbYeWu.FindString("李报价")
                           ' The reminder joins dtp2's date with hh as the hour and ss as the
                           ' minutes, giving 2030-03-04 09:05 as asserted below.
                           f.dtp2.Value = New Date(2030, 3, 4)
                           f.hh.Value = 9 : f.ss.Value = 5
                           ' tb sets the deal index, stored as 60 in 成交指数.
                           f.tb.Value = 60
                           f.ToolStripButton4.PerformClick()
                       End Sub)
                   ' Messages come in the order they were shown: the delete confirmation, then the
                   ' save.
                   Assert.Equal("确定要删除当前选择的行吗？......" & vbLf & "保存完成......", said)
                   ' Ordered by product number, so row 0 is 71101 and row 1 is 71102 with its
                   ' derived price of 10.
                   Dim rows As DataRowCollection = Database.Rows("select * from b_bj where 单号='7100000000' order by 编号")
                   Assert.Equal(2, rows.Count)
                   Assert.Equal("71102", rows(1)("编号").ToString.Trim)
                   Assert.Equal(10D, CDec(rows(1)("单价")))
                   ' The header fields are stored on each line's row; they are checked on the
                   ' first row, with 发货单位 holding the department name and 收货单位 the customer's
                   ' name.
                   Assert.Equal("公司客户|71001|青山机械厂|报价一部|李报价|提醒|60", String.Join("|", rows(0)("客户类别").ToString.Trim, rows(0)("客户编号").ToString.Trim,
                                 rows(0)("收货单位").ToString.Trim, rows(0)("发货单位").ToString.Trim, rows(0)("报价人").ToString.Trim, rows(0)("提醒状况").ToString.Trim, rows(0)("成交指数")))
                   Assert.Equal(New Date(2030, 3, 4, 9, 5, 0), CDate(rows(0)("提醒日期")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedQuotationsAreRecalledInDateOrderFoundByNumberEvenAfterASlipWindowClosedAndVoided()
        AsDept(Dept, "71",
               Sub()
                   OpenBj()
                   ' Saved out of date order: c on 3 Feb, a on 1 Feb, b on 2 Feb, taking numbers
                   ' 7100000000, 01 and 02.
                   Dim c As String = SaveQuote("71001", "71101", "1", "30", New Date(2031, 2, 3), "王报价")
                   Dim a As String = SaveQuote("71002", "71102", "2", "10", New Date(2031, 2, 1), "王报价")
                   Dim b As String = SaveQuote("71001", "71102", "3", "10", New Date(2031, 2, 2), "李报价")
                   ' The window that saved the quotes is closed and disposed, so recall runs in a
                   ' window that never held them.
                   Ui.Run(Sub() Shut(App.bj))
                   OpenBj()
                   Dim shown As New List(Of String)
                   Dim said As String = Ui.Said(Sub()
                                                    ' Two steps back, then two steps forward.
                                                    For Each button As ToolStripItem In {App.bj.ToolStripButton5, App.bj.ToolStripButton5, App.bj.ToolStripButton6, App.bj.ToolStripButton6}
                                                        button.PerformClick()
                                                        shown.Add(App.bj.txtNO.Text & " " & App.bj.txtCustName.Text & " " & App.bj.cmbYeWu.Text)
                                                    Next
                                                End Sub)
                   ' In date order a, b, c: back gives b then a, forward gives b then c, so
                   ' stepping follows the quote date and not the number or save order.
                   Assert.Equal({b & " 青山机械厂 李报价", a & " 绿水贸易公司 王报价", b & " 青山机械厂 李报价", c & " 青山机械厂 王报价"}, shown)
                   ' Each end of the list brings its message once, as the steps above reach a and
                   ' then c.
                   Assert.Equal("已到第一张单据......" & vbLf & "已到最后一张单据......", said)

                   ' Nor when 指定到 looks the number up.
                   Ui.Run(Sub()
                              App.Main.出货单据CToolStripMenuItem.PerformClick()
                              App.out.Close()
                          End Sub)
                   Dim refusal As String = Nothing, miss As String = Nothing
                   ' Three tries in one dialog: a wrong prefix, a missing number with the right
                   ' prefix, then a's number.
                   Ui.WhenShown(Of gotodan)(Sub(g)
                                                g.txtDanNO.Text = "7200000000"
                                                g.btnOK.PerformClick()
                                                ' The prefix refusal is shown on the error provider
                                                ' next to the box, not as a message.
                                                refusal = g.ErrPro.GetError(g.txtDanNO)
                                                g.txtDanNO.Text = "7199999999"
                                                ' Cleared so miss holds only what the missing number
                                                ' brought.
                                                Ui.Messages.Clear()
                                                g.btnOK.PerformClick()
                                                miss = String.Join(vbLf, Ui.Messages)
                                                g.txtDanNO.Text = a
                                                g.btnOK.PerformClick()
                                            End Sub)
                   ' Opens the 指定到 dialog the handler above drives.
                   Ui.Run(Sub() App.bj.ToolStripButton7.PerformClick())
                   Assert.Equal("单据号的前两位要为：71", refusal)
                   Assert.Equal("没有找到这个报价单，此报价在数据库中不存在，请重新输入......", miss)
                   Ui.Run(Sub()
                              Assert.Equal(a, App.bj.txtNO.Text)
                              ' a's one line is 2 × 10 = 20.
                              Assert.Equal(20.0.ToString("c"), App.bj.txtJE.Text)
                          End Sub)

                   ' Voiding asks for confirmation, then removes every row of the quote.
                   said = Ui.Said(Sub() App.bj.废除本单据ToolStripMenuItem.PerformClick())
                   Assert.Equal("确定要删除当前的单据：" & a & "吗？.......", said)
                   Assert.Equal(0, Database.Rows("select * from b_bj where 单号=@p0", a).Count)
                   ' With 7100000000 and 02 still saved, the next number is 03, so removing 01
                   ' doesn't bring its number back.
                   Ui.Run(Sub() Assert.Equal("7100000003", App.bj.txtNO.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub NumbersAreTheDepartmentCodeAndEightDigitsKeptAtTheirWidth()
        ' This department isn't covered by the constructor or Dispose, so the test clears and
        ' restores its own rows.
        Database.Exec("delete from b_bm where BmName='编号测试部'")
        Database.Exec("insert into b_bm (BmNo,BmName) values ('09','编号测试部')")
        Database.Exec("delete from b_bj where 发货单位='编号测试部'")
        Try
            AsDept("编号测试部", "09",
                   Sub()
                       OpenBj()
                       Dim said As String = Ui.Said(Sub()
                                                        ' Code "09" keeps its leading zero in the number.
                                                        Assert.Equal("0900000000", App.bj.txtNO.Text)
                                                        ' With no quotes in this department, stepping back
                                                        ' reports that there is nothing to show.
                                                        App.bj.ToolStripButton5.PerformClick()
                                                    End Sub)
                       Assert.Equal("没有要显示的记录......", said)
                       ' A quote inserted straight into the table with number 99 makes the next
                       ' new number 100, still eight digits wide: 0900000100.
                       Database.Exec("insert into b_bj (单号,发货单位,日期,数量,单价,金额,成本单价) values ('0900000099','编号测试部','2031-01-01',1,1,1,0)")
                       Ui.Run(Sub()
                                  App.bj.ToolStripButton1.PerformClick()
                                  Assert.Equal("0900000100", App.bj.txtNO.Text)
                                  ' A number with another department's prefix, no salesperson and
                                  ' no lines, so the save reports all three problems in one
                                  ' message.
                                  App.bj.txtNO.Text = "7100000100"
                              End Sub)
                       said = Ui.Said(Sub() App.bj.ToolStripButton4.PerformClick())
                       Assert.Contains("单号的前两位必需为：09；", said)
                       Assert.Contains("报价人没有输入；", said)
                       Assert.Contains("当前有０行报价记录，至少要有１行报价记录；", said)
                   End Sub)
        Finally
            Database.Exec("delete from b_bj where 发货单位='编号测试部'")
            Database.Exec("delete from b_bm where BmName='编号测试部'")
        End Try
    End Sub

    <Fact>
    Public Sub PrintOptionsPreviewAndPrintTheQuoteWithItsAmountInCapitalWords()
        AsDept(Dept, "71",
               Sub()
                   OpenBj()
                   ' Printing before the quote is saved is refused with a message.
                   Dim unsaved As String = Ui.Said(Sub() App.bj.ToolStripButton8.PerformClick())
                   Assert.Equal("系统在数据库中没有找到当前的单据，请先保存，再打印......", unsaved)
                   ' 2.5 × 60.2 = 150.5, printed in capital words as 壹佰伍拾元伍角整.
                   Dim no As String = SaveQuote("71001", "71101", "2.5", "60.2", New Date(2031, 4, 5), "王报价")
                   Dim prefilled As String = Nothing, emptyName As String = Nothing, preview As String = Nothing, paper As String = Nothing
                   ' Registered before the print settings dialog, since that dialog's report
                   ' button opens this preview while it is still open.
                   Ui.WhenShown(Of logPrint)(Sub(v)
                                                 preview = CType(v.rptView.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).RenderText()
                                                 v.btnClose.PerformClick()
                                             End Sub)
                   Ui.WhenShown(Of bjPrintset)(Sub(p)
                                                   ' Sender fields come from the salesperson and
                                                   ' department 71, receiver fields from customer 71001
                                                   ' with the ［姓名］ prefix.
                                                   prefilled = String.Join("|", p.txtSenderName.Text, p.txtSenderTel.Text, p.txtSenderFax.Text, p.txtReceiveName.Text, p.txtReceiveTel.Text, p.txtReceiveFax.Text)
                                                   p.txtLtdName.Text = ""
                                                   ' An empty company name is refused on the error
                                                   ' provider.
                                                   p.btnReport.PerformClick()
                                                   emptyName = p.ErrPro.GetError(p.txtLtdName)
                                                   p.txtLtdName.Text = "示例公司"
                                                   p.txtAbout.Text = "齿轮泵报价"
                                                   p.btnReport.PerformClick()
                                                   ' Printed swaps Console.Out during the click, so
                                                   ' paper holds what was printed.
                                                   paper = Printed(Sub() p.btnPrint.PerformClick())
                                                   p.btnClose.PerformClick()
                                               End Sub)
                   Ui.Run(Sub() App.bj.ToolStripButton8.PerformClick())
                   Assert.Equal("王报价|0755-1111|0755-2222|［姓名］青山机械厂|020-3333|020-4444", prefilled)
                   Assert.Equal("请输入公司名称......", emptyName)
                   ' The preview and the printed copy are checked for the same content.
                   For Each report As String In {preview, paper}
                       Assert.Contains("YMB: 人民币大写：壹佰伍拾元伍角整", report)
                       Assert.Contains("NoFax: " & no, report)
                       Assert.Contains("About: 齿轮泵报价", report)
                       ' The product line is printed tab-separated: number, name, unit, quantity,
                       ' price and amount.
                       Assert.Contains("71101" & vbTab & "齿轮泵" & vbTab & "台" & vbTab & "2.5" & vbTab & "60.2" & vbTab & "150.5", report)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub QuotationListSearchesByDateCustomerDepartmentAndSalespersonThenPrintsOpensAndDeletes()
        Dim a As String = Nothing, b As String = Nothing, c As String = Nothing
        ' c is saved under 报价二部, so its number starts with 72 and its department differs from a
        ' and b.
        AsDept("报价二部", "72", Sub()
                                  OpenBj()
                                  c = SaveQuote("71001", "71101", "1", "80", New Date(2031, 5, 12, 8, 0, 0), "赵报价")
                              End Sub)
        AsDept(Dept, "71",
               Sub()
                   OpenBj()
                   ' a on 10 May 09:00 and b on 11 May 23:30; c is on 12 May 08:00.
                   a = SaveQuote("71001", "71101", "2", "50", New Date(2031, 5, 10, 9, 0, 0), "王报价")
                   b = SaveQuote("71002", "71102", "4", "5", New Date(2031, 5, 11, 23, 30, 0), "李报价")
                   Ui.Run(Sub()
                              Shut(App.m_bj) ' the list prints with the quote window closed
                              App.Main.ToolStripMenuItem17.PerformClick()
                              Dim m As bjmang = App.bjmang
                              m.chkDate.Checked = False
                              m.dtp1.Value = New Date(2031, 5, 10)
                              m.dtp2.Value = New Date(2031, 5, 11)
                              ' A range of 10 to 11 May still lists b at 23:30 on the 11th and
                              ' leaves out c on the 12th.
                              Assert.Equal(a & "," & b, Listed(m))
                              Assert.Equal("当前报价单有 2 项：", m.Label1.Text)
                              ' Part of a customer's name is enough to match.
                              m.txtCustName.Text = "绿水"
                              Assert.Equal(b, Listed(m))
                              m.txtCustName.Text = ""
                              m.dtp2.Value = New Date(2031, 5, 12)
                              ' Widening to 12 May and choosing 报价二部 leaves only c.
                              m.cmbYeWuBM.SelectedIndex = m.cmbYeWuBM.FindString("报价二部")
                              Assert.Equal(c, Listed(m))
                              m.cmbYeWuBM.SelectedIndex = m.cmbYeWuBM.FindStringExact("全部")
                              ' Back to all departments, salesperson 王报价 leaves only a.
                              m.cmbYeWuName.SelectedIndex = m.cmbYeWuName.FindString("王报价")
                              Assert.Equal(a, Listed(m))
                              m.ToolStripButton2.PerformClick()
                              ' After ToolStripButton2, the number prefix "71" lists a and b and
                              ' leaves out c, whose number starts with 72.
                              m.txtDanNO.Text = "71"
                              m.dtp1.Value = New Date(2031, 5, 10)
                              m.chkDate.Checked = False
                              Assert.Equal(a & "," & b, Listed(m))
                              Pick(m, a)
                              ' a has no unit cost, so its margin equals its amount: 2 × 50 = 100.
                              Assert.Equal("当前报价单有 1 项报价记录，合计金额：" & 100.0.ToString("c") & " 元。   毛利：" & 100.0.ToString("c") & " 元。", m.Label2.Text)
                          End Sub)
                   Dim paper As String = Nothing
                   Ui.WhenShown(Of bjPrintset)(Sub(p)
                                                   p.txtLtdName.Text = "示例公司"
                                                   p.txtAbout.Text = "报价"
                                                   paper = Printed(Sub() p.btnPrint.PerformClick())
                                                   p.btnClose.PerformClick()
                                               End Sub)
                   ' Prints the quote selected in the list, a, with department 71's phone as the
                   ' sender's.
                   Ui.Run(Sub() App.bjmang.ToolStripButton7.PerformClick())
                   Assert.Contains("NoFax: " & a, paper)
                   Assert.Contains("YMB: 人民币大写：壹佰元整", paper)
                   Assert.Contains("SenderTel: 0755-1111", paper)
                   Ui.Run(Sub()
                              Pick(App.bjmang, b)
                              ' Opens the selected quote b in the quote window: 4 × 5 = 20.
                              App.bjmang.ToolStripMenuItem2.PerformClick()
                              Assert.True(App.bj.Visible)
                              Assert.Equal(b & " 绿水贸易公司 " & 20.0.ToString("c"), App.bj.txtNO.Text & " " & App.bj.txtCustName.Text & " " & App.bj.txtJE.Text)
                          End Sub)
                   Dim said As String = Ui.Said(Sub()
                                                    Pick(App.bjmang, a)
                                                    App.bjmang.ToolStripButton5.PerformClick()
                                                End Sub)
                   ' The delete confirmation counts the selected quotes, with a carriage return
                   ' before the count.
                   Assert.Equal("确定要删除选择的报价单记录吗？" & vbCr & "共有 1 张报价单。", said)
                   Assert.Equal(0, Database.Rows("select * from b_bj where 单号=@p0", a).Count)
                   Ui.Run(Sub()
                              ' The list drops a at once, before any new search.
                              Assert.Equal(b, Shown(App.bjmang.dtgView1))
                              Assert.Equal(b, Listed(App.bjmang))
                              Assert.StartsWith("当前报价单有 1 项报价记录，合计金额：" & 20.0.ToString("c"), App.bjmang.Label2.Text)
                              App.bjmang.txtCustName.Text = "没有这个客户"
                              ' No match gives an empty grid, an empty joined string and a count
                              ' of 0.
                              Assert.Equal("", Listed(App.bjmang))
                              Assert.Equal("当前报价单有 0 项：", App.bjmang.Label1.Text)
                              App.bjmang.ToolStripButton9.PerformClick()
                          End Sub)
                   ' The quote window opened from the list still saves a new quote afterwards.
                   SaveQuote("71002", "71101", "1", "10", New Date(2031, 5, 13), "王报价")
               End Sub)
    End Sub

    <Fact>
    Public Sub WithoutItsRightAUserCannotStartReplaceVoidDeleteOrPrintQuotations()
        ' The user is left with no rows in b_set, so each guarded action below is refused.
        Database.Exec("delete from b_set where UserName='报价员'")
        AsDept(Dept, "71",
               Sub()
                   OpenBj()
                   ' Saved as the previous user before switching, so there is a quote to replace,
                   ' void, delete and print.
                   Dim no As String = SaveQuote("71001", "71101", "1", "10", New Date(2031, 6, 1), "王报价")
                   SystemLoginName = "报价员"
                   Try
                       Ui.Run(Sub()
                                  Dim f As bj = App.bj
                                  Dim refused As New List(Of String)
                                  ' New, save (a replace, since the number exists) and void; each
                                  ' refusal is read from Main's status bar, not from a message.
                                  For Each item As ToolStripItem In {f.ToolStripButton1, f.ToolStripButton4, f.废除本单据ToolStripMenuItem}
                                      item.PerformClick()
                                      refused.Add(App.Main.StatMessage.Text)
                                  Next
                                  ' The refused new quote left the saved quote's number in place.
                                  Assert.Equal(no, f.txtNO.Text)
                                  App.Main.ToolStripMenuItem17.PerformClick()
                                  Dim m As bjmang = App.bjmang
                                  Pick(m, no)
                                  ' New, delete and print in the list, refused in that order.
                                  For Each item As ToolStripItem In {m.ToolStripButton4, m.ToolStripButton5, m.ToolStripButton7}
                                      item.PerformClick()
                                      refused.Add(App.Main.StatMessage.Text)
                                  Next
                                  Assert.Equal({"您没有［新建报价单据］的权限......", "您没有［修改报价单据］的权限......", "您没有［删除报价单据］的权限......",
                                                "您没有［新建报价单据］的权限......", "您没有［删除报价单据］的权限......", "您没有［打印报价单据］的权限......"}, refused)
                              End Sub)
                   Finally
                       ' Restored in Finally so a failed assert doesn't leave later tests without
                       ' rights.
                       SystemLoginName = "admin"
                   End Try
                   ' None of the refused actions removed the quote.
                   Assert.Equal(1, Database.Rows("select * from b_bj where 单号=@p0", no).Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ARecalledQuoteShowsAndKeepsItsOwnDealIndex()
        AsDept(Dept, "71",
               Sub()
                   OpenBj()
                   ' Set before saving, so the quote is stored with deal index 65.
                   Ui.Run(Sub() App.bj.tb.Value = 65)
                   Dim a As String = SaveQuote("71001", "71101", "1", "10", New Date(2031, 8, 1), "王报价")
                   Ui.Run(Sub()
                              App.bj.tb.Value = 80
                              ' 80 is set first, so showing the quote must reset tb and its label
                              ' to the quote's own 65.
                              App.bj.myDisplayDanInDataGridView(a)
                              Assert.Equal("65 65%成交指数", App.bj.tb.Value & " " & App.bj.lb.Text)
                          End Sub)
                   ' A replace whose line can't be stored leaves the quote as it was.
                   Ui.Said(Sub()
                               ' 100000000 × 10 gives an amount the save can't store.
                               Type(App.bj.dtgView, 0, 3, "100000000")
                               App.bj.ToolStripButton4.PerformClick()
                           End Sub)
                   ' The amount is still 10 after the failed replace.
                   Assert.Equal(10D, CDec(Database.Rows("select 金额 from b_bj where 单号=@p0", a)(0)(0)))
                   Ui.Run(Sub() Type(App.bj.dtgView, 0, 3, "1"))
                   ' A save over an existing number asks to replace it before reporting success.
                   Assert.Equal("此单号：" & a & " 在数据库中已存在，要替换它吗？" & vbLf & "替换操作完成......", Ui.Said(Sub() App.bj.ToolStripButton4.PerformClick()))
                   ' The replace keeps the index loaded with the quote, 65.
                   Assert.Equal(65, CInt(Database.Rows("select 成交指数 from b_bj where 单号=@p0", a)(0)(0)))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheQuoteListTotalsFollowAQuoteClickedInIt()
        AsDept(Dept, "71",
               Sub()
                   OpenBj()
                   SaveQuote("71001", "71101", "2", "50", New Date(2031, 8, 1), "王报价")
                   Dim b As String = SaveQuote("71002", "71102", "4", "5", New Date(2031, 8, 2), "王报价")
                   Ui.Run(Sub()
                              App.Main.ToolStripMenuItem17.PerformClick()
                              ' A mouse click on b's row, not a CurrentCell change, must move the
                              ' totals to b: 4 × 5 = 20.
                              Click(App.bjmang.dtgView1, b)
                              Assert.StartsWith("当前报价单有 1 项报价记录，合计金额：" & 20.0.ToString("c"), App.bjmang.Label2.Text)
                          End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub AQuoteFoundOnTheListsFirstRowShowsItsLines()
        AsDept(Dept, "71",
               Sub()
                   OpenBj()
                   SaveQuote("71001", "71101", "2", "50", New Date(2031, 8, 1), "王报价")
                   Dim b As String = SaveQuote("71002", "71102", "4", "5", New Date(2031, 8, 2), "王报价")
                   Ui.Run(Sub()
                              App.Main.ToolStripMenuItem17.PerformClick()
                              ' The filter leaves b as the only, and so the first, row, and its
                              ' totals show without any click.
                              App.bjmang.txtCustName.Text = "绿水"
                              Assert.Equal(b, Listed(App.bjmang))
                              Assert.StartsWith("当前报价单有 1 项报价记录，合计金额：" & 20.0.ToString("c"), App.bjmang.Label2.Text)
                          End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub AProductPickedIntoALineBeingEditedLandsInIt()
        AsDept(Dept, "71",
               Sub()
                   OpenBj()
                   Ui.WhenShown(Of selebase)(Sub(f)
                                                 f.txtNO.Text = "71102"
                                                 f.btnSeek.PerformClick()
                                                 f.btnSelect.PerformClick()
                                             End Sub)
                   Ui.Run(Sub()
                              Dim f As bj = App.bj
                              ' Adds the second line, so that row 1 exists.
                              f.ToolStripButton2.PerformClick()
                              f.dtgView.Focus()
                              f.dtgView.CurrentCell = f.dtgView.Rows(1).Cells(0)
                              f.dtgView.BeginEdit(True)
                              ' The text is left uncommitted in the editor; the picked product
                              ' must replace it rather than be overwritten by it when the edit
                              ' ends.
                              f.dtgView.EditingControl.Text = "0001"
                              f.ToolStripButton11.PerformClick()
                              Assert.Equal("71102 密封圈 个", String.Join(" ", f.dtgView.Rows(1).Cells(0).Value, f.dtgView.Rows(1).Cells(1).Value, f.dtgView.Rows(1).Cells(2).Value))
                          End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheSalespersonPickedAgainAfterANewQuoteIsShown()
        AsDept(Dept, "71",
               Sub()
                   OpenBj()
                   Ui.Run(Sub()
                              Dim f As bj = App.bj
                              f.cmbYeWu.SelectedIndex = f.cmbYeWu.FindString("李报价")
                              ' A new quote clears the salesperson.
                              f.ToolStripButton1.PerformClick()
                              Assert.Equal("", f.cmbYeWu.Text)
                              ' Choosing the same entry again after the clear must show it.
                              f.cmbYeWu.SelectedIndex = f.cmbYeWu.FindString("李报价")
                              Assert.Equal("李报价", f.cmbYeWu.Text.Trim)
                          End Sub)
               End Sub)
    End Sub
End Class

''' <summary>What the quotation and shipment tests share: a department to work in, typing into a grid, reading a list.</summary>
Friend NotInheritable Class Documents
    ''' <summary>Runs body as a user of the given department, then closes the windows and dialogs it opened.</summary>
    Public Shared Sub AsDept(ByVal name As String, ByVal no As String, ByVal body As Action)
        ' Assigned here and restored in Finally, so a failing body can't leave the next test in
        ' this department.
        Dim oldBM As String = SystemBM, oldNO As String = SystemBMNO
        SystemBM = name : SystemBMNO = no
        Try
            body()
        Finally
            SystemBM = oldBM : SystemBMNO = oldNO
            Ui.Run(Sub()
                       ' Shut passes over entries that are Nothing or already disposed, so windows
                       ' the body never opened are skipped; dialogs come before the windows that
                       ' may own them, and Main comes last.
                       For Each window As Form In {App.m_gotodan, App.m_bjPrintset, App.m_logPrint, App.m_selecust, App.m_selebase, App.m_bj, App.m_bjmang, App.m_out, App.m_outmang, App.m_Main}
                           Shut(window)
                       Next
                   End Sub)
        End Try
    End Sub

    ''' <summary>Closes and disposes a window; a closed dialog is only hidden, and Mono's finalizer would detach it from a disposed owner and fail.</summary>
    Public Shared Sub Shut(ByVal window As Form)
        If window Is Nothing OrElse window.IsDisposed Then Exit Sub
        window.Close()
        window.Dispose()
    End Sub

    ''' <summary>Types text into a grid cell and leaves it, as a user does.</summary>
    Public Shared Sub Type(ByVal grid As DataGridView, ByVal row As Integer, ByVal col As Integer, ByVal text As String)
        ' Making the cell current first makes BeginEdit open the editor on it; EndEdit then
        ' commits the text as leaving the cell would, and the amounts the tests check are read
        ' after that.
        grid.CurrentCell = grid.Rows(row).Cells(col)
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.EndEdit()
    End Sub

    ''' <summary>Double-clicks a grid row, as a user picks from a list.</summary>
    Public Shared Sub DoubleClick(ByVal grid As DataGridView, ByVal row As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(0)
        ' OnCellDoubleClick is protected, so it is reached by reflection; it raises
        ' CellDoubleClick for column 0 of the row, as a real double-click would.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, row)})
    End Sub

    ''' <summary>Clicks the row of this document number with the mouse, as a user picks from a list.</summary>
    Public Shared Sub Click(ByVal grid As DataGridView, ByVal no As String)
        ' The row is found by trimmed number, and First throws if it is missing; the rectangle is
        ' for column 0's displayed part, which is empty when the row is scrolled out of view.
        Dim cell As System.Drawing.Rectangle = grid.GetCellDisplayRectangle(0, grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value.ToString.Trim = no).Index, False)
        ' Five pixels inside the cell's corner, so the hit test falls on that cell.
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + 5, 0)
        ' Down then up on the protected handlers makes a click, which the grid's own mouse
        ' handling turns into a selection.
        For Each handler As String In {"OnMouseDown", "OnMouseUp"}
            GetType(DataGridView).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {e})
        Next
    End Sub

    ''' <summary>The document numbers a list shows.</summary>
    Public Shared Function Shown(ByVal grid As DataGridView) As String
        ' Rows come in grid order; an empty grid gives an empty string.
        Return String.Join(",", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString.Trim))
    End Function

    ''' <summary>What the printer (the Crystal stand-in's standard output) got while click ran.</summary>
    Public Shared Function Printed(ByVal click As Action) As String
        ' Console.Out is swapped for a string writer while click runs, and restored in Finally
        ' even if click throws.
        Dim paper As New IO.StringWriter, screen As IO.TextWriter = Console.Out
        Console.SetOut(paper)
        Try
            click()
        Finally
            Console.SetOut(screen)
        End Try
        Return paper.ToString
    End Function
End Class
