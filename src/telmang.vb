' Lists call records from table b_tel in a grid, filters them with the criteria controls, and
' shows details of the selected row. On load the grid is filled unfiltered and bound to
' temp_telfor, its columns are coloured, and the two lookup combos are filled from b_tellui and
' b_bm. The query button passes the WHERE text built by myGetForStr to mySetDataGridView. Each
' selection change copies cells of the selected row into the detail controls through
' myDisplayStat. All queries share one connection, adapter and DataSet; every loader closes,
' reopens and leaves the connection open, and the delete, print and detail code read grid cells by
' index 0–13 in the select-list order of mySetDataGridView.
Imports System.Data.SqlClient

Public Class telmang
    ' SQLClient Connection
    Private myCls As New sqlset
    ''' <summary>
    ''' One adapter serves every query here; its SelectCommand is replaced before each Fill, and its
    ''' DeleteCommand only holds each delete statement.
    ''' </summary>
    Private objSqladp As New System.Data.SqlClient.SqlDataAdapter
    Private objSqlcmm As New System.Data.SqlClient.SqlCommand
    Private objSqlcnn As New System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Holds temp_telfor, temp_telcmb and temp_bmye. Each is cleared and refilled under the same
    ''' name, so Fill reuses the existing DataTable and controls already bound to it keep their
    ''' binding.
    ''' </summary>
    Private objDs As New DataSet

    ''' <summary>
    ''' Query button: rebuilds the filter from the criteria controls, reloads the grid, then
    ''' refreshes the detail controls from the selected row.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        mySetDataGridView(myGetForStr)
        myDisplayStat()
    End Sub

    ''' <summary>
    ''' Only resets the criteria; the grid keeps its current rows until the next query.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        mySetAllNull()
    End Sub

    ''' <summary>
    ''' The unfiltered load must run first so that temp_telfor exists before it is bound below.
    ''' </summary>
    Private Sub telmang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mySetDataGridView(String.Empty)

        If Not objDs.Tables("temp_telfor") Is Nothing Then
            dtgView.DataSource = objDs.Tables("temp_telfor")

            ' Index order follows the select list: 0 date through 12 TelNote, 13 no. Freezing
            ' column 2 also freezes every column to its left, so date, call type and customer type
            ' stay visible during horizontal scrolling.
            dtgView.Columns(2).Frozen = True
            dtgView.Columns(0).DefaultCellStyle.BackColor = Color.AliceBlue
            dtgView.Columns(1).DefaultCellStyle.BackColor = Color.AliceBlue
            dtgView.Columns(2).DefaultCellStyle.BackColor = Color.AliceBlue
            dtgView.Columns(3).DefaultCellStyle.BackColor = Color.AntiqueWhite
            dtgView.Columns(4).DefaultCellStyle.BackColor = Color.Aqua
            dtgView.Columns(5).DefaultCellStyle.BackColor = Color.Aquamarine
            dtgView.Columns(6).DefaultCellStyle.BackColor = Color.Azure
            dtgView.Columns(7).DefaultCellStyle.BackColor = Color.Beige
            dtgView.Columns(8).DefaultCellStyle.BackColor = Color.Bisque
            dtgView.Columns(9).DefaultCellStyle.BackColor = Color.BlanchedAlmond
            dtgView.Columns(10).DefaultCellStyle.BackColor = Color.WhiteSmoke
            dtgView.Columns(11).DefaultCellStyle.BackColor = Color.Aquamarine
            dtgView.Columns(12).DefaultCellStyle.BackColor = Color.WhiteSmoke
            ' Column 12 holds the long call note, so its cells wrap instead of being cut off.
            dtgView.Columns(12).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        End If

        mySetcmbTelLui()
        mySetcmbCustlui()
        mySetcmbYeWuBM()
        mySetcmbTixing()

        myDisplayStat()
    End Sub

    ''' <summary>
    ''' The connection is closed first because Open on an already open SqlConnection throws.
    ''' </summary>
    Private Sub mySetcmbTelLui()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()

        Dim st As String = "select luiName from b_tellui"

        objSqladp.SelectCommand = New System.Data.SqlClient.SqlCommand(st, objSqlcnn)
        ' Clearing before Fill matters because the "全部" row is appended after every fill. Without
        ' it, each reset would add another copy.
        If Not objDs.Tables("temp_telcmb") Is Nothing Then objDs.Tables("temp_telcmb").Clear()
        objSqladp.Fill(objDs, "temp_telcmb")

        ' "全部" is added as the last row. Setting Text to it selects that row, and myGetForStr
        ' treats that text as "no TelLui filter".
        objDs.Tables("temp_telcmb").Rows.Add(New Object() {"全部"})
        cmbTelLui.DataSource = objDs.Tables("temp_telcmb")
        cmbTelLui.DisplayMember = "luiName"
        cmbTelLui.ValueMember = "luiName"
        cmbTelLui.Text = "全部"
        cmbTelLui.DropDownStyle = ComboBoxStyle.DropDownList
    End Sub
    ''' <summary>
    ''' This combo has no data source set here; only its text is reset to the value myGetForStr
    ''' ignores.
    ''' </summary>
    Private Sub mySetcmbCustlui()
        cmbCustLui.Text = "全部"
    End Sub
    ''' <summary>
    ''' Same pattern as mySetcmbTelLui, for the b_bm department names feeding the yewuBM filter.
    ''' </summary>
    Private Sub mySetcmbYeWuBM()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()

        Dim st As String = "select BmName from b_bm"

        objSqladp.SelectCommand = New System.Data.SqlClient.SqlCommand(st, objSqlcnn)
        If Not objDs.Tables("temp_bmye") Is Nothing Then objDs.Tables("temp_bmye").Clear()
        objSqladp.Fill(objDs, "temp_bmye")

        objDs.Tables("temp_bmye").Rows.Add(New Object() {"全部"})
        cmbYeWuBM.DataSource = objDs.Tables("temp_bmye")
        cmbYeWuBM.ValueMember = "BmName"
        cmbYeWuBM.DisplayMember = "BmName"
        cmbYeWuBM.Text = "全部"
        cmbYeWuBM.DropDownStyle = ComboBoxStyle.DropDownList
    End Sub
    Private Sub mySetcmbTixing()
        cmbTiXing.Text = "全部"
    End Sub

    ''' <summary>
    ''' Checking chkDate turns off the date range in myGetForStr. Both database-backed combos are
    ''' reloaded, so lookup rows added meanwhile appear.
    ''' </summary>
    Private Sub mySetAllNull()
        chkDate.Checked = True
        mySetcmbTelLui()
        mySetcmbCustlui()
        mySetcmbYeWuBM()
        mySetcmbTixing()
        txtCustNo.Text = String.Empty
        txtCustName.Text = String.Empty
        txtYeWuName.Text = String.Empty
        txtTiXingStr.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Returns only the WHERE body, without the keyword, or an empty string when no criterion is
    ''' set. Each criterion is skipped when "全部" or blank, starts the string when it is still empty,
    ''' or is appended with " and ". For example, date unchecked, TelLui "A", CustNo "12" and
    ''' nothing else give " TelLui='A' and Custno like '%12%'".
    ''' </summary>
    Public Function myGetForStr() As String
        Dim ss As String = ""
        If chkDate.Checked Then
            ss = ""
        Else
            ' Style 120 formats as yyyy-mm-dd hh:mi:ss and char(10) keeps the date part. Text
            ' comparison of this fixed-width form follows calendar order, so both end days are
            ' included whole.
            ss = " convert(char(10),date,120) >='" & dtp1.Value.ToString("yyyy-MM-dd") & "'"
            ss &= " and  convert(char(10),date,120) <='" & dtp2.Value.ToString("yyyy-MM-dd") & "'"
        End If
        ' The empty Then branch is the "no filter" case for "全部".
        If cmbTelLui.Text.ToString.Trim = "全部" Then
        ElseIf ss.Trim = String.Empty Then
            ' Single quotes are doubled so a value containing ' stays inside the SQL literal.
            ss = " TelLui='" & cmbTelLui.Text.ToString.Trim.Replace("'", "''") & "'"
        Else
            ss &= " and  TelLui='" & cmbTelLui.Text.ToString.Trim.Replace("'", "''") & "'"
        End If

        If cmbCustLui.Text.ToString.Trim = "全部" Then
        ElseIf ss.Trim = String.Empty Then
            ss = " CustLui='" & cmbCustLui.Text.ToString.Trim.Replace("'", "''") & "'"
        Else
            ss &= " and  CustLui='" & cmbCustLui.Text.ToString.Trim.Replace("'", "''") & "'"
        End If
        ' Blank text means no filter. Otherwise it is a substring match; only quotes are doubled,
        ' so % or _ typed by the user still act as LIKE wildcards.
        If txtCustNo.Text.ToString.Trim = String.Empty Then
        ElseIf ss.Trim = String.Empty Then
            ss = "Custno like '%" & txtCustNo.Text.ToString.Trim.Replace("'", "''") & "%'"
        Else
            ss &= " and Custno like '%" & txtCustNo.Text.ToString.Trim.Replace("'", "''") & "%'"
        End If
        If txtCustName.Text.ToString.Trim = String.Empty Then
        ElseIf ss.Trim = String.Empty Then
            ss = "CustName like '%" & txtCustName.Text.ToString.Trim.Replace("'", "''") & "%'"
        Else
            ss &= " and CustName like '%" & txtCustName.Text.ToString.Trim.Replace("'", "''") & "%'"
        End If
        If cmbYeWuBM.Text.ToString.Trim = "全部" Then
        ElseIf ss.Trim = String.Empty Then
            ss = "yewuBM='" & cmbYeWuBM.Text.ToString.Trim.Replace("'", "''") & "'"
        Else
            ss &= " and yewuBM='" & cmbYeWuBM.Text.ToString.Trim.Replace("'", "''") & "'"
        End If
        If txtYeWuName.Text.ToString.Trim = String.Empty Then
        ElseIf ss.Trim = String.Empty Then
            ss = "yewuName like '%" & txtYeWuName.Text.ToString.Trim.Replace("'", "''") & "%'"
        Else
            ss &= " and yewuName like '%" & txtYeWuName.Text.ToString.Trim.Replace("'", "''") & "%'"
        End If
        ' NextYesOrNo must equal the combo text exactly after trimming.
        If cmbTiXing.Text.ToString.Trim = "全部" Then
        ElseIf ss.Trim = String.Empty Then
            ss = "NextYesOrNo='" & cmbTiXing.Text.ToString.Trim.Replace("'", "''") & "'"
        Else
            ss &= " and NextYesOrNo='" & cmbTiXing.Text.ToString.Trim.Replace("'", "''") & "'"
        End If
        If txtTiXingStr.Text.ToString.Trim = String.Empty Then
        ElseIf ss.Trim = String.Empty Then
            ss = "TelStr like '%" & txtTiXingStr.Text.ToString.Trim.Replace("'", "''") & "%'"
        Else
            ss &= " and TelStr like '%" & txtTiXingStr.Text.ToString.Trim.Replace("'", "''") & "%'"
        End If

        Return ss
    End Function

    ''' <summary>
    ''' whereFor is reused to hold the whole statement. Blank input selects every b_tel row, and any
    ''' other text is appended after "where". The caller must pass a string, because calling
    ''' ToString on Nothing throws.
    ''' </summary>
    Public Sub mySetDataGridView(ByVal whereFor As String)
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()

        If whereFor.ToString.Trim = String.Empty Then
            ' The Chinese aliases become the grid headers. The column order here fixes the cell
            ' indexes used throughout the form.
            whereFor = "select " & _
                   "date as 日期, " & _
                   "TelLui as 电话类型 , " & _
                   "CustLui as 客户类型 , " & _
                   "CustNO as 客户编号 , " & _
                   "CustName as 客户名称 , " & _
                   "CustLinkMan as  联系人 , " & _
                   "CustLinkBM as 联系人所属部门 , " & _
                   "yewuName as 跟踪代表 , " & _
                   "yewuBM as 跟踪代表部门 , " & _
                   "NextYesOrNo as 下次跟踪提醒 , " & _
                   "NextTelTime as 提醒时间 , " & _
                   "telstr as 提醒关键词 , " & _
                   "TelNote as 电话内容," & _
                   "no as 序列号 " & _
                   "from b_tel"
        Else
            whereFor = "select " & _
                   "date as 日期, " & _
                   "TelLui as 电话类型 , " & _
                   "CustLui as 客户类型 , " & _
                   "CustNO as 客户编号 , " & _
                   "CustName as 客户名称 , " & _
                   "CustLinkMan as  联系人 , " & _
                   "CustLinkBM as 联系人所属部门 , " & _
                   "yewuName as 跟踪代表 , " & _
                   "yewuBM as 跟踪代表部门 , " & _
                   "NextYesOrNo as 下次跟踪提醒 , " & _
                   "NextTelTime as 提醒时间 , " & _
                   "telstr as 提醒关键词 , " & _
                   "TelNote as 电话内容," & _
                   "no as 序列号 " & _
                   "from b_tel where " & whereFor
        End If
        objSqladp.SelectCommand = New System.Data.SqlClient.SqlCommand(whereFor, objSqlcnn)
        ' Clear then Fill keeps the table object that dtgView is bound to, so no rebinding is
        ' needed after a requery.
        If Not objDs.Tables("temp_telfor") Is Nothing Then objDs.Tables("temp_telfor").Clear()
        objSqladp.Fill(objDs, "temp_telfor")

        dtgView.RowHeadersWidth = 25
        dtgView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' The count label is updated from the refilled table on every load.
        lb.Text = "以上共有 " & objDs.Tables("temp_telfor").Rows.Count.ToString.Trim & " 条电话记录。"
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        myCls.MyHelp()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' On False the message is passed to Main.TimerStart only when My.Forms.m_Main is set, and
        ' TelUse is not shown.
        Dim blQx As Boolean = myCls.myReadUserSet(SystemLoginName, myQx.TelMang.NewTel.SystemStr.Trim)
        If blQx = False Then
            If Not My.Forms.m_Main Is Nothing Then Main.TimerStart("您没有［新建电话记录］的权限......")
            Exit Sub
        End If

        TelUse.Show()
    End Sub
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Deletion is gated by the DelTel key exactly as creation is by NewTel.
        Dim blQx As Boolean = myCls.myReadUserSet(SystemLoginName, myQx.TelMang.DelTel.SystemStr.Trim)
        If blQx = False Then
            If Not My.Forms.m_Main Is Nothing Then Main.TimerStart("您没有［删除电话记录］的权限......")
            Exit Sub
        End If

        myDelDate()
    End Sub
    ''' <summary>
    ''' Each DELETE runs on objSqlcnn without opening it, so it depends on the connection a previous
    ''' load left open.
    ''' </summary>
    Private Sub myDelDate()
        If dtgView.SelectedRows.Count > 0 Then
            ' Button2, No, is the default, so pressing Enter does not delete.
            If MessageBox.Show("确定要删除选择的记录吗？共有：" & dtgView.SelectedRows.Count.ToString.Trim & "条。", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                ' One log entry with the selected count is written before any row is deleted.
                myCls.WriteSqlLog(SystemLoginName, Date.Now, "删除电话记录共：" & dtgView.SelectedRows.Count.ToString.Trim & "条")
                Dim dgv As DataGridViewRow
                Dim cmd As String
                For Each dgv In dtgView.SelectedRows
                    ' A b_tel row is deleted only if it matches all thirteen displayed values: the two
                    ' times as dates, the rest as trimmed text. The no value in cell 13 is not used, so every
                    ' b_tel row with identical values is removed.
                    cmd = "delete  from b_tel " & _
                    " where date=@date" & _
                    " and tellui='" & dgv.Cells(1).Value.ToString.Trim.Replace("'", "''") & "'" & _
                    " and custlui='" & dgv.Cells(2).Value.ToString.Trim.Replace("'", "''") & "'" & _
                    " and custno='" & dgv.Cells(3).Value.ToString.Trim.Replace("'", "''") & "'" & _
                    " and custname='" & dgv.Cells(4).Value.ToString.Trim.Replace("'", "''") & "'" & _
                    " and custlinkman='" & dgv.Cells(5).Value.ToString.Trim.Replace("'", "''") & "'" & _
                    " and custlinkbm='" & dgv.Cells(6).Value.ToString.Trim.Replace("'", "''") & "'" & _
                    " and yewuname='" & dgv.Cells(7).Value.ToString.Trim.Replace("'", "''") & "'" & _
                    " and yewubm='" & dgv.Cells(8).Value.ToString.Trim.Replace("'", "''") & "'" & _
                    " and nextyesorno='" & dgv.Cells(9).Value.ToString.Trim.Replace("'", "''") & "'" & _
                    " and nextteltime=@nextteltime" & _
                    " and telstr='" & dgv.Cells(11).Value.ToString.Trim.Replace("'", "''") & "'" & _
                    " and telnote='" & dgv.Cells(12).Value.ToString.Trim.Replace("'", "''") & "'"
                    ' Executed directly with ExecuteNonQuery, not through the adapter's Update.
                    objSqladp.DeleteCommand = New System.Data.SqlClient.SqlCommand(cmd, objSqlcnn)
                    ' The two time cells go in as parameters with their cell values, so they are
                    ' compared as dates rather than as text.
                    objSqladp.DeleteCommand.Parameters.AddWithValue("@date", dgv.Cells(0).Value)
                    objSqladp.DeleteCommand.Parameters.AddWithValue("@nextteltime", dgv.Cells(10).Value)
                    objSqladp.DeleteCommand.ExecuteNonQuery()
                Next
                ' The query is re-run with the filter on screen. Removing the grid rows instead
                ' leaves the bound table as it was on Mono, and the grid then shows the deleted rows.
                mySetDataGridView(myGetForStr())
            End If
        Else
            ' Nothing selected: only a message is shown, and no log is written.
            MsgBox("没有选择要删除的记录...", MsgBoxStyle.Information, "提示窗口")
        End If

    End Sub
    ''' <summary>
    ''' The toolbar button and the 详细信息 menu item both run this toggle, so the panel state and the
    ''' menu check mark flip together.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        SplitContainer1.Panel2Collapsed = Not SplitContainer1.Panel2Collapsed
        详细信息ToolStripMenuItem.Checked = Not 详细信息ToolStripMenuItem.Checked
        cntMenu.Items(6).Select()
        ' The button caption names the action the next click will perform.
        If SplitContainer1.Panel2Collapsed Then
            ToolStripButton8.Text = "显示详细信息"
        Else
            ToolStripButton8.Text = "隐藏详细信息"
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Same action as the query button.
        ToolStripButton2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Copies cells 7 to 12 of the first selected row into the detail controls. With no selection,
    ''' nothing is changed and the previous values stay.
    ''' </summary>
    Private Sub myDisplayStat()
        If dtgView.SelectedRows.Count > 0 Then
            cmbstTX.Text = dtgView.SelectedRows(0).Cells(9).Value.ToString.Trim
            txtstTime.Text = dtgView.SelectedRows(0).Cells(10).Value.ToString.Trim
            txtstStr.Text = dtgView.SelectedRows(0).Cells(11).Value.ToString.Trim
            cmbstYEWUBM.Text = dtgView.SelectedRows(0).Cells(8).Value.ToString.Trim
            txtstYEWU.Text = dtgView.SelectedRows(0).Cells(7).Value.ToString.Trim
            rchstNote.Text = dtgView.SelectedRows(0).Cells(12).Value.ToString.Trim
        End If
    End Sub

    ''' <summary>
    ''' Also fires when the grid's selection changes after a reload, which keeps the detail controls
    ''' in step.
    ''' </summary>
    Private Sub dtgView_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgView.SelectionChanged
        myDisplayStat()
    End Sub

    Private Sub 详细信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 详细信息ToolStripMenuItem.Click
        ToolStripButton8_Click(sender, e)
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Preview and print both check the PrintTel key.
        Dim blQx As Boolean = myCls.myReadUserSet(SystemLoginName, myQx.TelMang.PrintTel.SystemStr.Trim)
        If blQx = False Then
            If Not My.Forms.m_Main Is Nothing Then Main.TimerStart("您没有［打印电话记录］的权限......")
            Exit Sub
        End If

        If dtgView.SelectedRows.Count > 0 Then
            Dim dgv As DataGridViewRow
            ' A single TelUse instance is reused. For each selected row its mskNo is set to cell
            ' 13, the no column, and then myPrtView is called.
            Dim frm As New TelUse
            For Each dgv In dtgView.SelectedRows
                frm.mskNo.Text = dgv.Cells(13).Value.ToString.Trim
                frm.myPrtView()
            Next
        Else
            MsgBox("请选择要打印的记录......", MsgBoxStyle.Exclamation, "提示窗口")
        End If
    End Sub

    Private Sub 打印PToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打印PToolStripMenuItem.Click
        Dim blQx As Boolean = myCls.myReadUserSet(SystemLoginName, myQx.TelMang.PrintTel.SystemStr.Trim)
        If blQx = False Then
            If Not My.Forms.m_Main Is Nothing Then Main.TimerStart("您没有［打印电话记录］的权限......")
            Exit Sub
        End If

        If dtgView.SelectedRows.Count > 0 Then
            Dim dgv As DataGridViewRow
            ' Same loop as the toolbar print button, but each row goes through myPrt instead of
            ' myPrtView.
            Dim frm As New TelUse
            For Each dgv In dtgView.SelectedRows
                frm.mskNo.Text = dgv.Cells(13).Value.ToString.Trim
                frm.myPrt()
            Next
        Else
            MsgBox("请选择要打印的记录......", MsgBoxStyle.Exclamation, "提示窗口")
        End If
    End Sub

    Private Sub 新电话记录NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新电话记录NToolStripMenuItem.Click
        ' Menu entry for the create button, with the same permission check.
        ToolStripButton3_Click(sender, e)
    End Sub

    Private Sub 全选AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全选AToolStripMenuItem.Click
        ' Selecting every row raises SelectionChanged, which refreshes the detail controls.
        dtgView.SelectAll()
    End Sub

    Private Sub 刷新RToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刷新RToolStripMenuItem.Click
        ' Refresh reruns the current filter rather than the unfiltered load.
        ToolStripButton2_Click(sender, e)
    End Sub

    Private Sub 删除DToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除DToolStripMenuItem.Click
        ' Delete from the menu goes through the same DelTel permission check.
        ToolStripButton9_Click(sender, e)
    End Sub
End Class
