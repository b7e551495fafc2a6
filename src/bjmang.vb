' Lists quotes from table b_bj in two linked grids: dtgView1 holds one row per quote number (单号),
' and dtgView2 holds that quote's line items through the DataRelation "DanNO". The criteria in the
' left panel are read by myGetFor into a WHERE fragment, and mySetdtgView1 applies it to both
' queries. mySetCount then totals whatever lines dtgView2 shows at that moment. One connection,
' one adapter and one DataSet are shared by every method, and each method closes any open
' connection before it reopens, so no two database steps overlap. The new, delete and print
' actions each check a permission through mycls.myReadUserSet first.
Imports System.Data.SqlClient

Public Class bjmang
    Dim mycls As New sqlset
    Dim objSqlcnn As New SqlConnection
    Dim objSqlcmm As New SqlCommand
    Dim objSqladp As New SqlDataAdapter
    ''' <summary>
    ''' Holds temp_cmbbm, temp_yewuname, temp_data1, temp_data2 and the relation DanNO. The tables
    ''' are cleared and refilled, never recreated, so the grids, combos and relation keep pointing
    ''' at the same objects.
    ''' </summary>
    Dim objDs As New DataSet
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The splitter distance is set again in both states so that, once reopened, the panel
        ' comes back at 185 pixels.
        SplitContainer1.Panel1Collapsed = Not SplitContainer1.Panel1Collapsed
        If SplitContainer1.Panel1Collapsed Then
            ToolStripButton1.Text = "显示条件栏"
            SplitContainer1.SplitterDistance = 185
        Else
            ToolStripButton1.Text = "隐藏条件栏"
            SplitContainer1.SplitterDistance = 185
        End If
    End Sub

    Private Sub bjmang_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combos are filled first. An empty criteria string then loads every quote, with no
        ' WHERE clause.
        mySetAll()
        mySetdtgView1("")

    End Sub

    Private Sub bjmang_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Pins the criteria panel back to 185 pixels after each resize.
        SplitContainer1.SplitterDistance = 185
    End Sub

    Private Sub Panel2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.MouseHover
        ' Hovering the narrow strip reopens a collapsed panel by reusing the toggle handler. The
        ' tooltip is set only while the panel is open.
        If SplitContainer1.Panel1Collapsed Then
            ToolStripButton1_Click(sender, e)
        Else
            ToolTip.SetToolTip(Panel2, "当［条件工具栏］隐藏时，Mouse在此竖条上停留一秒会自动弹出［条件工具栏］。")
        End If
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets each criterion to the value myGetFor skips: chkDate checked means any date, text
    ''' boxes are blank and combos read "全部". It does not run a search.
    ''' </summary>
    Private Sub mySetForIsNull()
        chkDate.Checked = True
        txtDanNO.Text = String.Empty
        cmbCustLui.Text = "全部"
        txtCustNO.Text = String.Empty
        txtCustName.Text = String.Empty
        cmbYeWuBM.Text = "全部"
        cmbYeWuName.Text = "全部"
        txtBaseName.Text = String.Empty
        cmbTsState.Text = "全部"
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        mySetForIsNull()
    End Sub
    Private Sub mySetAll()
        cmbCustLui.Text = "全部"
        cmbTsState.Text = "全部"
        ' Closing first lets the shared connection be reopened even when an earlier method left it
        ' open.
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt '先检查一下是不是能连接上数据库
        objSqlcnn.Open()
        '产生检查项目
        objSqladp.SelectCommand = New SqlCommand("select DISTINCT  bmname from b_bm", objSqlcnn) '销售部门
        ' Fill appends to an existing table, so without this Clear a second load would list every
        ' department twice.
        If objDs.Tables("temp_cmbbm") IsNot Nothing Then objDs.Tables("temp_cmbbm").Clear()
        objSqladp.Fill(objDs, "temp_cmbbm")
        ' The added row fills the first column, bmname, and lands after the database names. "全部"
        ' is the value myGetFor reads as no filter.
        objDs.Tables("temp_cmbbm").Rows.Add("全部")
        cmbYeWuBM.DataSource = objDs.Tables("temp_cmbbm")
        cmbYeWuBM.DisplayMember = "bmname"
        ' Set after binding, because assigning DataSource selects the first list item.
        cmbYeWuBM.Text = "全部"
        objSqladp.SelectCommand = New SqlCommand("select DISTINCT 报价人 from b_bj", objSqlcnn) '报价人
        If objDs.Tables("temp_yewuname") IsNot Nothing Then objDs.Tables("temp_yewuname").Clear()
        objSqladp.Fill(objDs, "temp_yewuname")
        ' The same "全部" entry as for departments, here for the quoting person.
        objDs.Tables("temp_yewuname").Rows.Add("全部")
        cmbYeWuName.DataSource = objDs.Tables("temp_yewuname")
        cmbYeWuName.DisplayMember = "报价人"
        cmbYeWuName.Text = "全部"
        objSqlcnn.Close()
    End Sub
    
    ''' <summary>
    ''' strSqlstring is a condition without the word "where". A blank or whitespace-only value means
    ''' all rows. The same condition filters both the header query and the line query.
    ''' </summary>
    Public Sub mySetdtgView1(ByVal strSqlstring As String)
        Dim strsql As String
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        ' The line table is emptied before the header table, since after the first call the DanNO
        ' relation links its rows to the headers.
        If objDs.Tables("temp_data2") IsNot Nothing Then objDs.Tables("temp_data2").Clear()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt '先检查一下是不是能连接上数据库
        objSqlcnn.Open()
        If strSqlstring.Trim = String.Empty Then
            ' DISTINCT folds the repeated header columns of a quote's line rows into one row per
            ' quote. str(成交指数) pads the number to ten characters before '%', so 80 shows as eight
            ' spaces then "80%".
            strsql = "select DISTINCT 单号, 客户类别,客户编号,收货单位 as 客户名称,日期,发货单位 as 报价部门,报价人,提醒状况,提醒日期,str(成交指数) + '%' as 成交指数 from b_bj order by 日期 asc,单号 asc"
        Else
            strsql = "select DISTINCT 单号, 客户类别,客户编号,收货单位 as 客户名称,日期,发货单位 as 报价部门,报价人,提醒状况,提醒日期,str(成交指数) + '%' as 成交指数 from b_bj  where " + strSqlstring + " order by 日期 asc,单号 asc"
        End If
        objSqladp.SelectCommand = New SqlCommand(strsql, objSqlcnn)
        If objDs.Tables("temp_data1") IsNot Nothing Then objDs.Tables("temp_data1").Clear()
        objSqladp.Fill(objDs, "temp_data1")
        ' Mono: a grid sharing its table with the detail grid's relation keeps stale rows after a
        ' refill unless it is unbound first.
        dtgView1.DataSource = Nothing
        dtgView1.DataSource = objDs.Tables("temp_data1")
        Label1.Text = "当前报价单有 " + objDs.Tables("temp_data1").Rows.Count.ToString.Trim + " 项："
        ' Freezing column 1 keeps both 单号 and 客户类别 in view during horizontal scrolling.
        dtgView1.Columns(1).Frozen = True
        If strSqlstring.Trim = String.Empty Then
            ' No DISTINCT here: every line row is kept, each tagged with its 单号 for the relation.
            strsql = "select 单号,编号,品名规格,单位,数量,单价,金额,成本单价 from b_bj order by 单号 asc"
        Else
            strsql = "select 单号,编号,品名规格,单位,数量,单价,金额,成本单价 from b_bj  where " + strSqlstring + " order by 单号 asc"
        End If
        objSqladp.SelectCommand = New SqlCommand(strsql, objSqlcnn)
        If objDs.Tables("temp_data2") IsNot Nothing Then objDs.Tables("temp_data2").Clear()
        objSqladp.Fill(objDs, "temp_data2")
        objSqlcnn.Close()

        ' A new relation object is built on each call but added only once. Later calls keep the
        ' first one, which still fits because the tables themselves persist.
        Dim DanNO As New DataRelation("DanNO", objDs.Tables("temp_data1").Columns("单号"), objDs.Tables("temp_data2").Columns("单号"))
        If objDs.Relations("DanNO") Is Nothing Then objDs.Relations.Add(DanNO)
        ' dtgView2 binds to the header table through the relation. It shares dtgView1's current
        ' row and shows only the lines of the selected quote.
        ' Mono reads the current header row when it first binds the relation, which fails on an
        ' empty list and leaves the line grid unbound; it is bound at the first search with a hit.
        If objDs.Tables("temp_data1").Rows.Count = 0 AndAlso dtgView2.DataMember = "" Then mySetCount() : Exit Sub
        ' Mono leaves the header list at no position after the refill, so the relation kept the
        ' old first quote's lines; moving it to the first row makes the line grid follow.
        BindingContext(objDs.Tables("temp_data1")).Position = 0
        dtgView2.DataSource() = objDs.Tables("temp_data1")
        dtgView2.DataMember = "DanNO"
        ' Column 2 is 品名规格, so 单号, 编号 and 品名规格 stay fixed while scrolling.
        dtgView2.Columns(2).Frozen = True '冻结列
        mySetCount()
    End Sub

    ''' <summary>
    ''' Totals come from the grid, not the DataSet, so they cover only the selected quote's lines.
    ''' Amount is the sum of 金额 (cell 6); cost is the sum of 成本单价 (cell 7) times 数量 (cell 4); margin
    ''' is amount minus cost. Example: lines (金额 100, qty 2, cost 30) and (金额 50, qty 1, cost 20)
    ''' give 150, cost 80, margin 70.
    ''' </summary>
    Private Sub mySetCount()
        '合计
        Dim objRow As DataGridViewRow
        Dim SumMaoliunzhen As Double
        Dim SumMoney As Double
        For Each objRow In dtgView2.Rows
            SumMoney = objRow.Cells(6).Value + SumMoney
            SumMaoliunzhen = objRow.Cells(7).Value * objRow.Cells(4).Value + SumMaoliunzhen
        Next
        ' The "c" format uses the current culture's currency style.
        Label2.Text = "当前报价单有 " + dtgView2.Rows.Count.ToString.Trim + " 项报价记录，合计金额：" + SumMoney.ToString("c") + " 元。   毛利：" + (SumMoney - SumMaoliunzhen).ToString("c") + " 元。"
    End Sub

    ''' <summary>
    ''' Handles two events, so the totals follow both keyboard and mouse moves of the header row.
    ''' </summary>
    Private Sub dtgView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgView1.SelectionChanged, dtgView1.CurrentCellChanged
        ' The detail grid follows the header selection, so the totals must be recomputed each time
        ' it moves. On a click Mono moves it only after SelectionChanged, so CurrentCellChanged
        ' recounts too.
        mySetCount()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Without the right, the message is shown only when Main exists. Either way the handler
        ' returns before bj.Show.
        If Not mycls.myReadUserSet(SystemLoginName, myQx.Bjmang.NewBj.SystemStr.Trim) Then
            If Not Main Is Nothing Then Main.TimerStart("您没有［新建报价单据］的权限......") : Exit Sub
            Exit Sub
        Else
            bj.Show()
        End If

    End Sub
    '产生报价的Sql串
    Public Function myGetFor() As String
        ' Each criterion is prefixed with " and " only when strfor already has text, so the result
        ' never starts with "and". It is empty when nothing is set, which mySetdtgView1 takes as
        ' no filter.
        Dim strfor As String = ""
        If chkDate.Checked Then '全部的时间
            strfor = "" '无日期限定
        Else
            ' Style 120 cut to ten characters compares only the yyyy-mm-dd part as text. The time
            ' of day is ignored and both ends are inclusive.
            strfor = " convert(char(10),日期,120) >='" + dtp1.Value.ToString("yyyy-MM-dd") + "'"
            strfor = strfor + " and  convert(char(10),日期,120) <='" + dtp2.Value.ToString("yyyy-MM-dd") + "'"
        End If
        If txtDanNO.Text.ToString.Trim = String.Empty Then
        Else
            If strfor.Trim = String.Empty Then
                ' like '%…%' matches anywhere in the number. Doubling single quotes keeps typed
                ' text inside the literal, so a'b becomes a''b.
                strfor = "单号 like '%" + txtDanNO.Text.ToString.Trim.Replace("'", "''") + "%'"
            Else
                strfor = strfor + " and 单号 like '%" + txtDanNO.Text.ToString.Trim.Replace("'", "''") + "%'"
            End If
        End If
        ' Combo criteria skip "全部" and otherwise need an exact match.
        If cmbCustLui.Text.ToString.Trim = "全部" Then
        Else
            If strfor.Trim = String.Empty Then
                strfor = " 客户类别='" + cmbCustLui.Text.ToString.Trim.Replace("'", "''") + "'"
            Else
                strfor = strfor + " and  客户类别='" + cmbCustLui.Text.ToString.Trim.Replace("'", "''") + "'"
            End If
        End If
        If txtCustNO.Text.ToString.Trim = String.Empty Then
        Else
            If strfor.Trim = String.Empty Then
                strfor = "客户编号 like '%" + txtCustNO.Text.ToString.Trim.Replace("'", "''") + "%'"
            Else
                strfor = strfor + " and 客户编号 like '%" + txtCustNO.Text.ToString.Trim.Replace("'", "''") + "%'"
            End If
        End If

        If txtCustName.Text.ToString.Trim = String.Empty Then
        Else
            ' 收货单位 is the column the grid shows as 客户名称.
            If strfor.Trim = String.Empty Then
                strfor = "收货单位 like '%" + txtCustName.Text.ToString.Trim.Replace("'", "''") + "%'"
            Else
                strfor = strfor + " and 收货单位 like '%" + txtCustName.Text.ToString.Trim.Replace("'", "''") + "%'"
            End If
        End If
        If cmbYeWuBM.Text.ToString.Trim = "全部" Then
        Else
            If strfor.Trim = String.Empty Then
                ' 发货单位 is the column the grid shows as 报价部门.
                strfor = " 发货单位='" + cmbYeWuBM.Text.ToString.Trim.Replace("'", "''") + "'"
            Else
                strfor = strfor + " and  发货单位='" + cmbYeWuBM.Text.ToString.Trim.Replace("'", "''") + "'"
            End If
        End If
        If cmbYeWuName.Text.ToString.Trim = "全部" Then
        Else
            If strfor.Trim = String.Empty Then
                strfor = " 报价人='" + cmbYeWuName.Text.ToString.Trim.Replace("'", "''") + "'"
            Else
                strfor = strfor + " and  报价人='" + cmbYeWuName.Text.ToString.Trim.Replace("'", "''") + "'"
            End If
        End If
        ' 品名规格 belongs to line rows, so the header grid lists quotes with any matching line, and
        ' the line grid shows only the matching lines.
        If txtBaseName.Text.ToString.Trim = String.Empty Then
        Else
            If strfor.Trim = String.Empty Then
                strfor = "品名规格 like '%" + txtBaseName.Text.ToString.Trim.Replace("'", "''") + "%'"
            Else
                strfor = strfor + " and 品名规格 like '%" + txtBaseName.Text.ToString.Trim.Replace("'", "''") + "%'"
            End If
        End If
        If cmbTsState.Text.ToString.Trim = "全部" Then
        Else
            If strfor.Trim = String.Empty Then
                strfor = " 提醒状况='" + cmbTsState.Text.ToString.Trim.Replace("'", "''") + "'"
            Else
                strfor = strfor + " and  提醒状况='" + cmbTsState.Text.ToString.Trim.Replace("'", "''") + "'"
            End If
        End If
        Return strfor
    End Function

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Runs a search with the current criteria. The toolbar and menu aliases below all route
        ' here.
        mySetdtgView1(myGetFor())
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ToolStripButton3_Click(sender, e)
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        mycls.MyHelp()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' The same permission check as for new quotes, here for deleting.
        If Not mycls.myReadUserSet(SystemLoginName, myQx.Bjmang.DelBj.SystemStr.Trim) Then
            If Not Main Is Nothing Then Main.TimerStart("您没有［删除报价单据］的权限......") : Exit Sub
            Exit Sub
        Else '如果有删除权限
            If dtgView1.SelectedRows.Count > 0 Then
                ' Button2 makes "No" the default, so pressing Enter cancels.
                If MessageBox.Show("确定要删除选择的报价单记录吗？" + vbCr + "共有 " + dtgView1.SelectedRows.Count.ToString.Trim + " 张报价单。", "提示窗口", MessageBoxButtons.YesNo, _
               MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    Dim objRow As DataGridViewRow
                    For Each objRow In dtgView1.SelectedRows()
                        ' Cell 0 is 单号. Every b_bj row with that number is removed, so the lines
                        ' go with the header.
                        myDeleteWhereDanNO(objRow.Cells(0).Value.ToString.Trim)
                        dtgView1.Rows.Remove(objRow)
                    Next
                    ' Mono's Rows.Remove leaves the row in the bound list, which then shows it again, so the
                    ' list is read again.
                    mySetdtgView1(myGetFor())
                End If
            Else
                MsgBox("没有选择要删除的记录......", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示窗口")
            End If
        End If
    End Sub
    ''' <summary>
    ''' The quote number goes in as a parameter. The log entry is written only after ExecuteNonQuery
    ''' returns, so a failed delete leaves no log line and an open connection, which the next method
    ''' closes.
    ''' </summary>
    Private Sub myDeleteWhereDanNO(ByVal danNO As String)
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt '先检查一下是不是能连接上数据库
        objSqlcnn.Open()
        objSqladp.DeleteCommand = New SqlCommand("delete from b_bj where 单号=@danNO", objSqlcnn)
        objSqladp.DeleteCommand().Parameters.AddWithValue("@danNO", danNO.ToString.Trim)
        objSqladp.DeleteCommand().ExecuteNonQuery()
        objSqlcnn.Close()
        mycls.WriteSqlLog(SystemLoginName, Date.Now, "删除报价单：" + danNO.ToString.Trim)
    End Sub

    Private Sub 全选ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全选ToolStripMenuItem.Click
        ' Selects every quote row, so delete and print act on the whole list.
        Me.dtgView1.SelectAll()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ToolStripButton5_Click(sender, e)
    End Sub

    Private Sub 刷新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刷新ToolStripMenuItem.Click
        ToolStripButton3_Click(sender, e)
    End Sub

    Private Sub 新出货单ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新出货单ToolStripMenuItem.Click
        ' Runs the new-quote handler, permission check included.
        ToolStripButton4_Click(sender, e)
    End Sub

    Private Sub txtDanNO_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDanNO.MouseHover
        ' The tooltips tell the user that a blank field does not filter.
        ToolTip.SetToolTip(txtDanNO, "不填时为所有［报价单号］。")
    End Sub

    Private Sub txtCustNO_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustNO.MouseHover
        ToolTip.SetToolTip(txtCustNO, "不填时为所有［客户编号］。")
    End Sub

    Private Sub txtCustName_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustName.MouseHover
        ToolTip.SetToolTip(txtCustName, "不填时为所有［客户名称］。")
    End Sub

    Private Sub txtBaseName_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBaseName.MouseHover
        ToolTip.SetToolTip(txtBaseName, "不填时为所有［产品名称］。")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If Not mycls.myReadUserSet(SystemLoginName, myQx.Bjmang.PrintBj.SystemStr.Trim) Then
            If Not Main Is Nothing Then Main.TimerStart("您没有［打印报价单据］的权限......") : Exit Sub
            Exit Sub
        Else
            ' Only SelectedRows(0) is loaded and passed on, even when several rows are selected.
            If dtgView1.SelectedRows.Count > 0 Then
                ' Shown first, as 查看单据 does: a quote window never shown has no department list, so
                ' the printout lacked the department's phone and fax.
                If Not Main Is Nothing Then bj.MdiParent = Main
                bj.Show()
                ' Show comes before the number is loaded, then the bj print handler is called with
                ' this form's sender.
                bj.myDisplayDanInDataGridView(dtgView1.SelectedRows(0).Cells(0).Value.ToString.Trim)
                bj.ToolStripButton8_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub dtgView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgView1.DoubleClick
        ' Opens the first selected quote. Nothing happens when no row is selected.
        If dtgView1.SelectedRows.Count > 0 Then
            If Not Main Is Nothing Then bj.MdiParent = Main
            bj.Show()
            bj.myDisplayDanInDataGridView(dtgView1.SelectedRows(0).Cells(0).Value.ToString.Trim)
        End If

    End Sub

    Private Sub 打印ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打印ToolStripMenuItem.Click
        ' Menu alias for printing.
        ToolStripButton7_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Menu alias for opening the selected quote.
        dtgView1_DoubleClick(sender, e)

    End Sub
End Class
