''' <summary>
''' Lists the outgoing orders stored in table b_out as two linked grids: dtgView1 shows one row per
''' order, and dtgView2 shows the item rows of the order selected in dtgView1. The filter panel is
''' turned into a SQL condition by myGetFor, and mySetdtgView1 puts that condition into both
''' queries. All methods share one connection, one adapter and one DataSet. Each query closes the
''' connection, sets its string from mycls, opens it, fills a named table that was first emptied,
''' and closes it again. New, delete and print are gated by mycls.myReadUserSet, and viewing and
''' printing pass order numbers to the out form.
''' </summary>
Public Class outmang
    ''' <summary>
    ''' Supplies the connection string, the permission check, the SQL log and the help window used
    ''' throughout this form.
    ''' </summary>
    Private mycls As New sqlset
    ''' <summary>
    ''' Reopened for every query and disposed only when the form closes.
    ''' </summary>
    Private objSqlcnn As New SqlClient.SqlConnection
    Private objSqlcmm As New SqlClient.SqlCommand
    Private objSqladp As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Holds temp_data1 (orders), temp_data2 (items), the relation DanNO between them, and the
    ''' combo lists temp_cmbfx, temp_cmbbm and temp_yewuname.
    ''' </summary>
    Private objDs As New DataSet
    Private Sub outmang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty condition loads every order before the filter combos are filled.
        mySetdtgView1("")
        mySetAll()
    End Sub

    Private Sub outmang_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Runs on every resize, so any width the user gives the filter panel is reset to 195
        ' pixels.
        SplitContainer1.SplitterDistance = 195
    End Sub

    Private Sub outmang_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The DataSet and the adapter are left to the form's own disposal.
        objSqlcnn.Dispose()
    End Sub


    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Collapsing Panel1 hides the filter panel, and the button caption then names the opposite
        ' action.
        SplitContainer1.Panel1Collapsed = Not SplitContainer1.Panel1Collapsed
        If SplitContainer1.Panel1Collapsed Then
            ToolStripButton1.Text = "显示条件栏"
        Else
            ToolStripButton1.Text = "隐藏条件栏"
        End If
    End Sub


    ''' <summary>
    ''' strSqlstring is a bare condition without "where", and an empty or blank value means no
    ''' filter. Both grids read b_out: the order query collapses its rows with DISTINCT over the
    ''' header columns, and the item query keeps one row per table row. For example, "单号 like
    ''' '%A1%'" makes both queries end in "where 单号 like '%A1%' order by …".
    ''' </summary>
    Public Sub mySetdtgView1(ByVal strSqlstring As String)
        ' ConnectionString can only be changed while the connection is closed.
        If (objSqlcnn.State = ConnectionState.Open) Then objSqlcnn.Close()
        ' The item table is emptied before the order table, so no item rows still point at order
        ' rows while those are being cleared.
        If Not (objDs.Tables("temp_data2") Is Nothing) Then objDs.Tables("temp_data2").Clear()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        Dim strsql As String
        If strSqlstring.Trim = String.Empty Then
            strsql = "select DISTINCT 单号, 客户类别,客户编号,收货单位,日期,出库性质,收款方式,发货单位,发货人, 收货人 from b_out order by 日期 asc,单号 asc"
        Else
            strsql = "select DISTINCT 单号, 客户类别,客户编号,收货单位,日期,出库性质,收款方式,发货单位,发货人, 收货人 from b_out  where " & strSqlstring & " order by 日期 asc,单号 asc"
        End If
        objSqladp.SelectCommand = New SqlClient.SqlCommand(strsql, objSqlcnn)
        If Not (objDs.Tables("temp_data1") Is Nothing) Then objDs.Tables("temp_data1").Clear()
        ' Fill appends to an existing table, so the earlier Clear is what keeps rows from the
        ' previous search out. On the first call Fill creates the table with the query's columns.
        objSqladp.Fill(objDs, "temp_data1")
        ' Mono: a grid sharing its table with the detail grid's relation keeps stale rows after a
        ' refill unless it is unbound first.
        dtgView1.DataSource = Nothing
        dtgView1.DataSource = objDs.Tables("temp_data1")
        lb1.Text = "当前单据有 " & objDs.Tables("temp_data1").Rows.Count.ToString.Trim & " 项："
        ' Freezing column 1 also freezes every column to its left, so the order number and
        ' customer type stay visible while the grid scrolls sideways.
        dtgView1.Columns(1).Frozen = True
        If strSqlstring.Trim = String.Empty Then
            strsql = "select 单号,编号,品名规格,单位,数量,单价,金额 from b_out order by 单号 asc"
        Else
            strsql = "select 单号,编号,品名规格,单位,数量,单价,金额 from b_out  where " & strSqlstring & " order by 单号 asc"
        End If
        objSqladp.SelectCommand = New SqlClient.SqlCommand(strsql, objSqlcnn)
        If Not (objDs.Tables("temp_data2") Is Nothing) Then objDs.Tables("temp_data2").Clear()
        objSqladp.Fill(objDs, "temp_data2")
        ' The relation and the bindings below work on the in-memory tables, so the connection can
        ' close here.
        objSqlcnn.Close()

        Dim objdr As DataRelation
        ' A new relation object is built on each call but added only once. Because both tables are
        ' cleared and never dropped, the first relation keeps pointing at the same columns. Order
        ' row 单号 "A1" thus yields the item rows whose 单号 is "A1".
        objdr = New DataRelation("DanNO", objDs.Tables("temp_data1").Columns("单号"), objDs.Tables("temp_data2").Columns("单号"))
        If objDs.Relations("DanNO") Is Nothing Then
            objDs.Relations.Add(objdr)
        End If
        ' dtgView2 binds through the relation, so it shows only the items of the header row
        ' currently selected in dtgView1.
        ' Mono reads the current header row when it first binds the relation, which fails on an
        ' empty list and leaves the line grid unbound; it is bound at the first search with a hit.
        If objDs.Tables("temp_data1").Rows.Count = 0 AndAlso dtgView2.DataMember = "" Then mySetCount() : Exit Sub
        ' Mono leaves the header list at no position after the refill, so the relation kept the
        ' old first order's items; moving it to the first row makes the item grid follow.
        BindingContext(objDs.Tables("temp_data1")).Position = 0
        ' Binding to the order table with DataMember set to the relation name makes the grid show
        ' the child rows of the order table's current row.
        dtgView2.DataSource = objDs.Tables("temp_data1")
        dtgView2.DataMember = "DanNO"
        ' Keeps the order number, item code and item name columns in view.
        dtgView2.Columns(2).Frozen = True
        mySetCount()
    End Sub


    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' If the permission is missing, the notice is only shown when the main form instance
        ' exists. In either case the out form does not open.
        If Not mycls.myReadUserSet(SystemLoginName, myQx.OutMang.NewOut.SystemStr.Trim) Then
            If Not (My.Forms.m_Main Is Nothing) Then
                Main.TimerStart("您没有［新建销售单］的权限......")
                Exit Sub
            End If
        Else
            out.Show()
        End If

    End Sub

    ''' <summary>
    ''' Recounted on every selection change because the item grid follows the selected order. On a
    ''' click Mono moves the item grid only after SelectionChanged, so CurrentCellChanged recounts too.
    ''' </summary>
    Private Sub dtgView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgView1.SelectionChanged, dtgView1.CurrentCellChanged
        mySetCount()
    End Sub
    ''' <summary>
    ''' Adds up cell 6 (金额) of every row in the item grid, so the total covers only the order now
    ''' selected in dtgView1. For example, items of 10.5 and 4 give "当前单据有 2 项记录，合计金额：14.5 元。".
    ''' </summary>
    Private Sub mySetCount()
        Dim dr As DataGridViewRow
        Dim d As Double
        For Each dr In dtgView2.Rows
            d = dr.Cells(6).Value + d
        Next
        lb2.Text = "当前单据有 " & dtgView2.Rows.Count.ToString.Trim & " 项记录，合计金额：" & d.ToString.Trim & " 元。"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton6.Click
        ' Re-reads both tables with whatever filters are currently set in the panel.
        mySetdtgView1(myGetFor())
    End Sub

    Private Sub TextBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txtDanNO.Click
        ' The tooltip is attached when the box is first clicked rather than at load.
        ToolTip.SetToolTip(txtDanNO, "不填时为所有［单据号］。")
    End Sub

    ''' <summary>
    ''' Fills the three filter combos with the distinct values found in the database. Each list gets
    ''' an extra "全部" row, which myGetFor treats as no filter.
    ''' </summary>
    Private Sub mySetAll()
        ' cmbCustLui has no list loaded here, and its text only starts at the no-filter value.
        cmbCustLui.Text = "全部"

        If (objSqlcnn.State = ConnectionState.Open) Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select DISTINCT  收款方式 from b_out", objSqlcnn)
        If Not (objDs.Tables("temp_cmbfx") Is Nothing) Then objDs.Tables("temp_cmbfx").Clear()
        objSqladp.Fill(objDs, "temp_cmbfx")
        ' Each list table has the single column its query selected, so a one-element row fits.
        objDs.Tables("temp_cmbfx").Rows.Add(New Object() {"全部"})
        cmbFCFs.DataSource = objDs.Tables("temp_cmbfx")
        cmbFCFs.DisplayMember = "收款方式"
        ' Set after binding, so the combo shows the added "全部" entry instead of the first database
        ' value.
        cmbFCFs.Text = "全部"
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select DISTINCT  bmname from b_bm", objSqlcnn)
        If Not (objDs.Tables("temp_cmbbm") Is Nothing) Then objDs.Tables("temp_cmbbm").Clear()
        objSqladp.Fill(objDs, "temp_cmbbm")
        objDs.Tables("temp_cmbbm").Rows.Add(New Object() {"全部"})
        cmbYeWuBM.DataSource = objDs.Tables("temp_cmbbm")
        cmbYeWuBM.DisplayMember = "bmname"
        cmbYeWuBM.Text = "全部"
        'cmbYeWuName
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select DISTINCT 发货人 from b_out", objSqlcnn)
        If Not (objDs.Tables("temp_yewuname") Is Nothing) Then objDs.Tables("temp_yewuname").Clear()
        objSqladp.Fill(objDs, "temp_yewuname")
        objDs.Tables("temp_yewuname").Rows.Add(New Object() {"全部"})
        cmbYeWuName.DataSource = objDs.Tables("temp_yewuname")
        cmbYeWuName.DisplayMember = "发货人"
        cmbYeWuName.Text = "全部"
        objSqlcnn.Close()
    End Sub

    ''' <summary>
    ''' Puts every filter back to the value myGetFor skips, so the next search is unfiltered. A
    ''' checked chkDate means no date range.
    ''' </summary>
    Private Sub mySetForIsNull()
        chkDate.Checked = True
        txtDanNO.Text = String.Empty
        cmbCustLui.Text = "全部"
        txtCustNO.Text = String.Empty
        txtCustName.Text = String.Empty : cmbFCFs.Text = "全部"
        cmbYeWuBM.Text = "全部" : cmbYeWuName.Text = "全部"
        txtBaseName.Text = String.Empty : txtXingZhi.Text = String.Empty

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        mySetForIsNull()
    End Sub
    ''' <summary>
    ''' Builds the condition one filter at a time. Each filter is skipped when empty or "全部", starts
    ''' the string when nothing precedes it, and is joined with " and" otherwise. Single quotes in
    ''' typed text are doubled, so 单号 text X'1 becomes 单号 like '%X''1%'. Entering A1 as the number
    ''' and choosing payment method V gives "单号 like '%A1%' and  收款方式='V'".
    ''' </summary>
    Public Function myGetFor() As String
        Dim strfor As String = ""
        If chkDate.Checked Then
            strfor = ""
        Else
            ' Style 120 renders the date as yyyy-mm-dd…, and the first 10 characters compare as
            ' text against the day bounds. The range therefore includes both end days and ignores
            ' the time of day.
            strfor = " convert(varchar(10),日期,120) >='" & dtp1.Value.ToString("yyyy-MM-dd") & "'"
            strfor = strfor & " and  convert(varchar(10),日期,120) <='" & dtp2.Value.ToString("yyyy-MM-dd") & "'"
        End If

        ' The empty first branch is the skip case for a blank filter.
        If txtDanNO.Text.ToString.Trim = String.Empty Then
        ElseIf strfor.Trim = String.Empty Then
            strfor = "单号 like '%" & txtDanNO.Text.ToString.Trim.Replace("'", "''") & "%'"
        Else
            strfor = strfor & " and 单号 like '%" & txtDanNO.Text.ToString.Trim.Replace("'", "''") & "%'"
        End If

        ' "全部" is the no-filter entry that mySetAll and mySetForIsNull set.
        If cmbCustLui.Text.ToString.Trim = "全部" Then
        ElseIf strfor.Trim = String.Empty Then
            strfor = " 客户类别='" & cmbCustLui.Text.ToString.Trim.Replace("'", "''") & "'"
        Else
            strfor = strfor & " and  客户类别='" & cmbCustLui.Text.ToString.Trim.Replace("'", "''") & "'"
        End If

        If txtCustNO.Text.ToString.Trim = String.Empty Then
        ElseIf strfor.Trim = String.Empty Then
            strfor = "客户编号 like '%" & txtCustNO.Text.ToString.Trim.Replace("'", "''") & "%'"
        Else
            strfor = strfor & " and 客户编号 like '%" & txtCustNO.Text.ToString.Trim.Replace("'", "''") & "%'"
        End If

        If txtCustName.Text.ToString.Trim = String.Empty Then
        ElseIf strfor.Trim = String.Empty Then
            strfor = "收货单位 like '%" & txtCustName.Text.ToString.Trim.Replace("'", "''") & "%'"
        Else
            strfor = strfor & " and 收货单位 like '%" & txtCustName.Text.ToString.Trim.Replace("'", "''") & "%'"
        End If

        If cmbFCFs.Text.ToString.Trim = "全部" Then
        ElseIf strfor.Trim = String.Empty Then
            strfor = " 收款方式='" & cmbFCFs.Text.ToString.Trim.Replace("'", "''") & "'"
        Else
            strfor = strfor & " and  收款方式='" & cmbFCFs.Text.ToString.Trim.Replace("'", "''") & "'"
        End If

        If cmbYeWuBM.Text.ToString.Trim = "全部" Then
        ElseIf strfor.Trim = String.Empty Then
            strfor = " 发货单位='" & cmbYeWuBM.Text.ToString.Trim.Replace("'", "''") & "'"
        Else
            strfor = strfor & " and  发货单位='" & cmbYeWuBM.Text.ToString.Trim.Replace("'", "''") & "'"
        End If

        If cmbYeWuName.Text.ToString.Trim = "全部" Then
        ElseIf strfor.Trim = String.Empty Then
            strfor = " 发货人='" & cmbYeWuName.Text.ToString.Trim.Replace("'", "''") & "'"
        Else
            strfor = strfor & " and  发货人='" & cmbYeWuName.Text.ToString.Trim.Replace("'", "''") & "'"
        End If

        If txtBaseName.Text.ToString.Trim = String.Empty Then
        ElseIf strfor.Trim = String.Empty Then
            strfor = "品名规格 like '%" & txtBaseName.Text.ToString.Trim.Replace("'", "''") & "%'"
        Else
            strfor = strfor & " and 品名规格 like '%" & txtBaseName.Text.ToString.Trim.Replace("'", "''") & "%'"
        End If

        If txtXingZhi.Text.ToString.Trim = String.Empty Then
        ElseIf strfor.Trim = String.Empty Then
            strfor = "出库性质 like '%" & txtXingZhi.Text.ToString.Trim.Replace("'", "''") & "%'"
        Else
            strfor = strfor & " and 出库性质 like '%" & txtXingZhi.Text.ToString.Trim.Replace("'", "''") & "%'"
        End If

        Return strfor
    End Function
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Does the same search as the refresh button.
        mySetdtgView1(myGetFor())
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        mycls.MyHelp()
    End Sub


    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' The permission check runs before the selection check, so a user without the right never
        ' reaches the confirmation.
        If Not mycls.myReadUserSet(SystemLoginName, myQx.OutMang.DelOut.SystemStr.Trim) Then
            If Not (My.Forms.m_Main Is Nothing) Then
                Main.TimerStart("您没有［删除销售单据］的权限......")
                Exit Sub
            End If
        ElseIf dtgView1.SelectedRows.Count > 0 Then
            ' The default button is No, so pressing Enter does not delete.
            If MessageBox.Show("确定要删除选择的记录吗？" & Chr(13) & "共有 " & dtgView1.SelectedRows.Count.ToString.Trim & " 条记录。", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Dim dgr As DataGridViewRow
                For Each dgr In dtgView1.SelectedRows
                    ' Cell 0 is 单号, and every b_out row carrying it is deleted.
                    myDeleteWhereDanNO(dgr.Cells(0).Value.ToString.Trim)
                    dtgView1.Rows.Remove(dgr)

                Next
                ' Mono's Rows.Remove leaves the row in the bound list, which then shows it again, so the
                ' list is read again.
                mySetdtgView1(myGetFor())
            End If
        Else
            MsgBox("没有选择要删除的记录......", MsgBoxStyle.Information, "提示窗口")
        End If


    End Sub

    ''' <summary>
    ''' Deletes by order number through a parameter, so the order's header and all its item rows go
    ''' in one statement. The log entry is written only after the delete succeeds.
    ''' </summary>
    Private Sub myDeleteWhereDanNO(ByVal danNO As String)
        If (objSqlcnn.State = ConnectionState.Open) Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.DeleteCommand = New SqlClient.SqlCommand("delete from b_out where 单号=@danNO", objSqlcnn)
        objSqladp.DeleteCommand.Parameters.AddWithValue("@danNO", danNO.ToString.Trim)
        objSqladp.DeleteCommand.ExecuteNonQuery()
        objSqlcnn.Close()
        mycls.WriteSqlLog(SystemLoginName, Now(), "删除单据：" & danNO.ToString.Trim)
    End Sub

    Private Sub 全选ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全选ToolStripMenuItem.Click
        dtgView1.SelectAll()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The context menu item delegates to the delete button, including its permission check.
        ToolStripButton5_Click(sender, e)
    End Sub

    Private Sub 刷新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刷新ToolStripMenuItem.Click
        ' Refresh from the menu keeps the current filters.
        ToolStripButton6_Click(sender, e)
    End Sub

    Private Sub 新出货单ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新出货单ToolStripMenuItem.Click
        ' Opens a new slip through the button's permission check.
        ToolStripButton4_Click(sender, e)
    End Sub

    Private Sub txtCustNO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustNO.Click
        ToolTip.SetToolTip(txtCustNO, "不填时为所有［客户编号］。")
    End Sub

    Private Sub txtCustName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustName.Click
        ToolTip.SetToolTip(txtCustName, "不填时为所有［收货单位］。")
    End Sub

    Private Sub txtBaseName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBaseName.Click
        ToolTip.SetToolTip(txtBaseName, "不填时为所有［产品名称］。")
    End Sub

    Private Sub txtXingZhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtXingZhi.Click
        ToolTip.SetToolTip(txtXingZhi, "不填时为所有［出货性质］。")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Prints each selected order in turn by loading it into the out form and then invoking
        ' that form's print handler.
        If Not mycls.myReadUserSet(SystemLoginName, myQx.OutMang.PrintOut.SystemStr.Trim) Then
            If Not (My.Forms.m_Main Is Nothing) Then
                Main.TimerStart("您没有［打印销售单据］的权限......")
                Exit Sub
            End If
        ElseIf dtgView1.SelectedRows.Count > 0 Then
            ' Shown first, as 查看单据 does: a slip window never shown has no department list, so the
            ' printout lacked the department.
            If Not (My.Forms.m_Main Is Nothing) Then out.MdiParent = Main
            out.Show()
            Dim dgr As DataGridViewRow
            For Each dgr In dtgView1.SelectedRows
                ' Cell 0 holds the order number that out loads before each print.
                out.myDisplayDanInDataGridView(dgr.Cells(0).Value.ToString.Trim)
                out.ToolStripButton8_ButtonClick(sender, e)
            Next
        Else
            MsgBox("没有选择要打印的单据.......", MsgBoxStyle.Exclamation, "提示窗口")
            Exit Sub
        End If
    End Sub

    Private Sub 打印ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打印ToolStripMenuItem.Click
        ' The menu entry delegates to the print button, including its permission check.
        ToolStripButton7_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the out form showing the first selected order, and makes it a child of the main window
    ''' when the main form instance exists.
    ''' </summary>
    Private Sub dtgView1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dtgView1.DoubleClick
        If dtgView1.SelectedRows.Count > 0 Then
            If Not (My.Forms.m_Main Is Nothing) Then
                out.MdiParent = Main
            End If

            out.Show()
            out.myDisplayDanInDataGridView(dtgView1.SelectedRows(0).Cells(0).Value.ToString.Trim)
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem2.Click
        ' The menu entry reuses the double-click handler, so it also needs a selected row.
        dtgView1_DoubleClick(sender, e)
    End Sub
End Class
