' Collects the day's reminders from three sources into one in-memory table bound to dtgView:
' quotations in b_bj, phone follow-ups in b_tel, and contact birthdays in b_LinkMan joined to
' b_ltd. Every Timer tick reloads the table, then myRunShow raises a tray balloon and a sound for
' each row whose column-5 time falls in the current minute. The three loaders share one
' connection, one adapter and the DataSet table "temp_getbj", and each clears that table before
' filling it, so they must run one after another. Each grid row holds eight values in one fixed
' order: the kind label, a number, a multi-line details text, two owner fields, the reminder time,
' a status and an extra text. The buttons and myRunShow read cells by those indexes.
Imports System.Data.SqlClient
Public Class tsShow
    ''' <summary>
    ''' Supplies the connection string, the empty reminder table layout, help and the action log.
    ''' </summary>
    Dim mycls As New sqlset
    ''' <summary>
    ''' The connection, adapter and DataSet are shared by every query method here. Each method
    ''' reopens the connection before use and leaves it open afterwards.
    ''' </summary>
    Dim objSqlcnn As SqlConnection = New SqlConnection()
    Dim objSqladp As SqlDataAdapter = New SqlDataAdapter()
    Dim objSqlcmm As SqlCommand = New SqlCommand()
    Private objDs As DataSet = New DataSet()
    Dim quit As Boolean = True

    ''' <summary>
    ''' Collects the text of every balloon shown so far. NotifyIcon_DoubleClick displays it, and
    ''' ToolStripMenuItem2 clears it.
    ''' </summary>
    Dim showFmStr As String '气泡文本
    ''' <summary>
    ''' Takes the values 1 and 2 in turn, choosing ico1.ico or ico2.ico for the tray icon animation.
    ''' </summary>
    Dim icoNn As Integer = 1
    ''' <summary>
    ''' Holds the icon currently on the tray so it can be disposed once the next one replaces it.
    ''' </summary>
    Dim lastIco As Icon
    ''' <summary>
    ''' Also serves as the refresh routine, called through ToolStripButton7. Each run binds a
    ''' brand-new table, so earlier rows, deletions and the selection are all discarded. Only
    ''' SystemBM filters the queries; the salesperson argument is always empty here.
    ''' </summary>
    Private Sub tsShow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Forms.m_login IsNot Nothing Then
            login.Close()
        End If
        Dim tableNew As DataTable = mycls.myNewDataset() '创建内存表
        dtgView.DataSource = tableNew '绑定dtgvIew
        ' The call order fixes the grid order: quotations first, then phone follow-ups, then
        ' birthdays.
        myGetBjTs(tableNew, SystemBM, "", DateTime.Now)
        myGetTelTs(tableNew, SystemBM, "", DateTime.Now)
        myGetBirthdayTs(tableNew, SystemBM, "", DateTime.Now)
        ' Freezing up to the details column keeps the kind, number and details visible while the
        ' grid is scrolled sideways.
        dtgView.Columns(2).Frozen = True
        mysetdtgView(90)
    End Sub
    ''' <summary>
    ''' Row height is set only on rows that exist when this runs, so it must follow each reload. The
    ''' column indexes and widths assume the column order produced by myNewDataset.
    ''' </summary>
    Sub mysetdtgView(ByVal h As Integer)
        For Each r As DataGridViewRow In dtgView.Rows
            r.Height = h
        Next
        dtgView.Columns(2).Width = 200
        dtgView.Columns(5).Width = 120
        dtgView.Columns(7).Width = 150
        ' The label shows today's long date and the row count, for example "…要提醒的记录：3条。" when
        ' three rows are loaded.
        lb1.Text = "当前日期［" & Date.Now.ToString("D") & "］要提醒的记录：" & dtgView.Rows.Count.ToString.Trim & "条。"
    End Sub
    Sub myGetBjTs(ByRef table As DataTable, ByVal BM As String, ByVal YeWuName As String, ByVal datetime As DateTime)
        ' ConnectionString cannot be changed while the connection is open, so an open connection
        ' is closed first.
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        Dim sqlPanDuan As String
        Dim sqlStr As String
        sqlPanDuan = ""

        '当查全部时：
        If BM.Trim = String.Empty Then
            '不操作
        ElseIf sqlPanDuan.Trim = String.Empty Then
            sqlPanDuan = "发货单位 = @BM"
        Else
            sqlPanDuan = sqlPanDuan & " and 发货单位 = @BM"
        End If
        '
        If YeWuName.Trim = String.Empty Then
            '不操作
        ElseIf sqlPanDuan.Trim = String.Empty Then
            sqlPanDuan = "报价人 = @YeWuName"
        Else
            sqlPanDuan = sqlPanDuan & " and 报价人 = @YeWuName"
        End If

        sqlStr = ""
        ' With no filters the query ends after the date test, so no dangling "and" is appended.
        If sqlPanDuan.Trim = String.Empty Then
            ' Style 120 writes 提醒日期 as zero-padded text, compared with today's "yyyy-MM-dd",
            ' so the time of day is ignored and any reminder dated today matches.
            sqlStr = "select DISTINCT 单号,客户类别,客户编号,收货单位,日期,成交指数,发货单位,报价人,提醒日期,提醒状况 from b_bj where 提醒状况='提醒' and  convert(char(10),提醒日期,120) ='" & datetime.ToString("yyyy-MM-dd") & "'"
        Else
            sqlStr = "select  DISTINCT 单号,客户类别,客户编号,收货单位,日期,成交指数,发货单位,报价人,提醒日期,提醒状况 from b_bj where 提醒状况='提醒' and  convert(char(10),提醒日期,120) ='" & datetime.ToString("yyyy-MM-dd") & "' and " & sqlPanDuan
        End If

        objSqladp.SelectCommand = New SqlCommand(sqlStr, objSqlcnn)
        ' Both parameters are always added, whether or not the built condition refers to them.
        objSqladp.SelectCommand.Parameters.AddWithValue("@BM", BM.Trim)
        objSqladp.SelectCommand.Parameters.AddWithValue("@YeWuName", YeWuName.Trim)
        ' Fill adds rows to an existing table, so the rows left by the previous loader are cleared
        ' first.
        If objDs.Tables("temp_getbj") IsNot Nothing Then
            objDs.Tables("temp_getbj").Clear()
        End If
        objSqladp.Fill(objDs, "temp_getbj")
        '
        If objDs.Tables("temp_getbj").Rows.Count > 0 Then
            For Each xrow As DataRow In objDs.Tables("temp_getbj").Rows
                Dim no, cusName, telNr, telTime As String
                Dim riQi, transTime As DateTime
                Dim tsZhuangKuang As String
                no = xrow.Item("单号").ToString.Trim
                ' The details lines are separated by vbCr, which is why the grid rows are 90
                ' pixels tall and why the balloon shows the details on several lines.
                cusName = "客户类别：" & xrow.Item("客户类别").ToString.Trim & vbCr
                cusName = cusName & "客户编号：" & xrow.Item("客户编号").ToString.Trim & vbCr
                cusName = cusName & "客户名称：" & xrow.Item("收货单位").ToString.Trim & vbCr
                riQi = CDate(xrow.Item("日期"))
                cusName = cusName & "日期：" & riQi.ToString("D") & vbCr
                cusName = cusName & "成交指数：" & xrow.Item("成交指数").ToString.Trim & "%" & vbCr
                telNr = xrow.Item("发货单位").ToString.Trim
                telTime = xrow.Item("报价人").ToString.Trim
                transTime = CDate(xrow.Item("提醒日期"))
                tsZhuangKuang = xrow.Item("提醒状况").ToString.Trim
                ' Quotation rows leave the last column empty, so their balloon ends right after
                ' the owner fields.
                table.Rows.Add("报价跟踪", no, cusName, telNr, telTime, transTime, tsZhuangKuang, "")
            Next
        End If
    End Sub
    ''' <summary>
    ''' Lists contacts flagged for reminders whose birthday month and day match the given date.
    ''' sqlPanDuan starts empty, so the Remind test always opens the condition, and the " where "
    ''' prefix is therefore always added.
    ''' </summary>
    Sub myGetBirthdayTs(ByRef table As DataTable, ByVal BM As String, ByVal YeWuName As String, ByVal datetime As DateTime)
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        Dim sqlPanDuan As String
        Dim sqlStr As String
        sqlPanDuan = ""
        If sqlPanDuan.Trim = String.Empty Then
            sqlPanDuan = "(b_LinkMan.Remind = N'提醒')"
        Else
            sqlPanDuan = sqlPanDuan & " and (b_LinkMan.Remind = N'提醒')"
        End If

        If sqlPanDuan.Trim = String.Empty Then
            ' The month and day of the stored Birthday must equal today's for the contact to be
            ' listed.
            sqlPanDuan = "(right(convert(char(10),b_LinkMan.Birthday,120),5) ='" & datetime.ToString("MM-dd") & "')"
        Else
            ' Style 120 yields "yyyy-MM-dd", so the rightmost five characters are "MM-dd". That
            ' makes the year of birth irrelevant to the match.
            sqlPanDuan = sqlPanDuan & " and (right(convert(char(10),b_LinkMan.Birthday,120),5) ='" & datetime.ToString("MM-dd") & "')"
        End If
        '当查全部时：
        If BM.Trim = String.Empty Then
            '不操作
        ElseIf sqlPanDuan.Trim = String.Empty Then
            sqlPanDuan = " (b_ltd.bmName = @BM)"
        Else
            sqlPanDuan = sqlPanDuan & " and  (b_ltd.bmName = @BM)"
        End If
        '
        If YeWuName.Trim = String.Empty Then
            '不操作
        ElseIf sqlPanDuan.Trim = String.Empty Then
            sqlPanDuan = "(b_ltd.ywName = @YeWuName)"
        Else
            sqlPanDuan = sqlPanDuan & " and (b_ltd.ywName = @YeWuName)"
        End If
        '
        If sqlPanDuan.Trim = String.Empty Then
            '
        Else
            sqlPanDuan = " where " & sqlPanDuan
        End If
        sqlStr = ""
        sqlStr = "SELECT  b_ltd.bmName, b_ltd.ywName, b_ltd.LtdNo, b_ltd.LtdName, b_LinkMan.LinkManNo, b_LinkMan.LinkMan, b_LinkMan.ZhiWu, b_LinkMan.Bm, b_LinkMan.Birthday, b_LinkMan.Remind, b_LinkMan.ParentNo FROM  b_LinkMan INNER JOIN  b_ltd ON b_LinkMan.ParentNo = b_ltd.LtdNo " & sqlPanDuan

        objSqladp.SelectCommand = New SqlCommand(sqlStr, objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@BM", BM.Trim)
        objSqladp.SelectCommand.Parameters.AddWithValue("@YeWuName", YeWuName.Trim)
        If objDs.Tables("temp_getbj") IsNot Nothing Then
            objDs.Tables("temp_getbj").Clear()
        End If
        objSqladp.Fill(objDs, "temp_getbj")
        '
        If objDs.Tables("temp_getbj").Rows.Count > 0 Then
            For Each xrow As DataRow In objDs.Tables("temp_getbj").Rows
                Dim no, cusName, telNr, telTime As String
                Dim shengRi, transTime As DateTime
                Dim remind As String
                ' Birthday rows have no document number; ToolStripButton1 does not read cell 1 for
                ' this kind.
                no = "无"
                cusName = "客户编号：" & xrow.Item("LtdNo").ToString.Trim & vbCr
                cusName = cusName & "客户名称：" & xrow.Item("LtdName").ToString.Trim & vbCr
                cusName = cusName & "姓名：" & xrow.Item("LinkMan").ToString.Trim & vbCr
                cusName = cusName & "部门：" & xrow.Item("Bm").ToString.Trim & vbCr
                cusName = cusName & "职务：" & xrow.Item("ZhiWu").ToString.Trim & vbCr
                shengRi = CDate(xrow.Item("Birthday"))
                cusName = cusName & "生日：" & shengRi.ToString("D") & vbCr
                telNr = xrow.Item("bmName").ToString.Trim
                telTime = xrow.Item("ywName").ToString.Trim
                ' The birthday, moved to the year asked, fills column 5, which myRunShow compares with
                ' the current minute.
                transTime = shengRi.AddYears(datetime.Year - shengRi.Year)
                remind = xrow.Item("Remind").ToString.Trim
                Dim sqlStr1 As String = "今天生日"
                ' Column 5 keeps the time of day stored in Birthday. For a date-only value that is
                ' 00:00, so myRunShow can only alert on this row during that minute.
                table.Rows.Add("生日提醒", no, cusName, telNr, telTime, transTime, remind, sqlStr1)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Lists phone follow-ups whose NextTelTime falls on the given day and whose NextYesOrNo is
    ''' still '提醒', with the same optional filters as myGetBjTs. Because it selects every column,
    ''' b_tel must contain each column read below.
    ''' </summary>
    Sub myGetTelTs(ByRef table As DataTable, ByVal BM As String, ByVal YeWuName As String, ByVal datetime As DateTime)
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        Dim sqlPanDuan As String
        Dim sqlStr As String
        sqlPanDuan = ""
        '当查全部时：
        If BM.Trim = String.Empty Then
            '不操作
        ElseIf sqlPanDuan.Trim = String.Empty Then
            sqlPanDuan = "yewuBM = @BM"
        Else
            sqlPanDuan = sqlPanDuan & " and yewuBM = @BM"
        End If
        '
        If YeWuName.Trim = String.Empty Then
            '不操作
        ElseIf sqlPanDuan.Trim = String.Empty Then
            sqlPanDuan = "yewuName = @YeWuName"
        Else
            sqlPanDuan = sqlPanDuan & " and yewuName = @YeWuName"
        End If
        '
        sqlStr = ""
        If sqlPanDuan.Trim = String.Empty Then
            sqlStr = "select * from b_tel where NextYesOrNo='提醒' and  convert(char(10),NextTelTime,120) ='" & datetime.ToString("yyyy-MM-dd") & "'"
        Else
            sqlStr = "select * from b_tel where NextYesOrNo='提醒' and  convert(char(10),NextTelTime,120) ='" & datetime.ToString("yyyy-MM-dd") & "' and " & sqlPanDuan
        End If

        objSqladp.SelectCommand = New SqlCommand(sqlStr, objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@BM", BM.Trim)
        objSqladp.SelectCommand.Parameters.AddWithValue("@YeWuName", YeWuName.Trim)
        If objDs.Tables("temp_getbj") IsNot Nothing Then
            objDs.Tables("temp_getbj").Clear()
        End If
        objSqladp.Fill(objDs, "temp_getbj")
        '
        If objDs.Tables("temp_getbj").Rows.Count > 0 Then
            For Each xrow As DataRow In objDs.Tables("temp_getbj").Rows
                Dim no, cusName, telNr, telTime, telCont As String
                Dim riQi, transTime As DateTime
                Dim nextYesOrNo As String
                no = xrow.Item("no").ToString.Trim
                cusName = "电话类型：" & xrow.Item("TelLui").ToString.Trim & vbCr
                cusName = cusName & "客户类别：" & xrow.Item("CustLui").ToString.Trim & vbCr
                cusName = cusName & "客户编号：" & xrow.Item("CustNo").ToString.Trim & vbCr
                cusName = cusName & "客户名称：" & xrow.Item("CustName").ToString.Trim & vbCr
                riQi = CDate(xrow.Item("date"))
                cusName = cusName & "日期：" & riQi.ToString("D") & vbCr
                cusName = cusName & "联系人：" & xrow.Item("CustLinkMan").ToString.Trim & "  联系人部门：" & xrow.Item("CustLinkBM").ToString.Trim & vbCr
                telNr = xrow.Item("yewuBM").ToString.Trim
                telTime = xrow.Item("yewuName").ToString.Trim
                transTime = CDate(xrow.Item("NextTelTime"))
                nextYesOrNo = xrow.Item("NextYesOrNo").ToString.Trim
                telCont = xrow.Item("TelStr").ToString.Trim
                ' TelStr fills the last column, which myRunShow appends at the end of the balloon
                ' text.
                table.Rows.Add("电话跟踪", no, cusName, telNr, telTime, transTime, nextYesOrNo, telCont)
            Next
        End If
    End Sub
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Hiding, rather than closing, keeps the timers and the tray icon running.
        Me.Hide()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        hi.ShowDialog()
    End Sub

    Private Sub tsShow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub dtgView_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dtgView.RowsAdded
        ' Keeps the count label current as rows arrive, including during the reload bound in
        ' tsShow_Load.
        lb1.Text = "当前日期［" & Date.Now.ToString("D") & "］要提醒的记录：" & dtgView.Rows.Count.ToString.Trim & "条。"
    End Sub

    Private Sub dtgView_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dtgView.RowsRemoved
        ' Also fires when ToolStripButton2 deletes the bound rows, so the count drops right away.
        lb1.Text = "当前日期［" & Date.Now.ToString("D") & "］要提醒的记录：" & dtgView.Rows.Count.ToString.Trim & "条。"
    End Sub

    ''' <summary>
    ''' Opens a view of the first selected row according to its kind label in cell 0. Only
    ''' SelectedRows(0) is used, even when several rows are selected.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If dtgView.SelectedRows.Count > 0 Then
            If dtgView.SelectedRows(0).Cells(0).Value.ToString.Trim = "报价跟踪" Then
                ' For quotations, the number in cell 1 is loaded into a new form after Show, and
                ' the listed toolbar buttons on that form are then disabled.
                Dim bjF As New bj()
                ' The new window is placed inside the main MDI window only when that window
                ' exists; otherwise it opens on its own.
                If My.Forms.m_Main IsNot Nothing Then
                    bjF.MdiParent = Main
                End If
                bjF.Show()
                bjF.myDisplayDanInDataGridView(dtgView.SelectedRows(0).Cells(1).Value.ToString.Trim)
                bjF.ToolStripButton1.Enabled = False
                bjF.ToolStripButton2.Enabled = False
                bjF.ToolStripButton3.Enabled = False
                bjF.ToolStripButton4.Enabled = False
                bjF.ToolStripButton5.Enabled = False
                bjF.ToolStripButton6.Enabled = False
                bjF.ToolStripButton7.Enabled = False
                bjF.ToolStripButton11.Enabled = False
                bjF.ToolStripButton8.Enabled = False
            End If
            If dtgView.SelectedRows(0).Cells(0).Value.ToString.Trim = "电话跟踪" Then
                Dim telF As New telnote()
                If My.Forms.m_Main IsNot Nothing Then
                    telF.MdiParent = Main
                End If
                telF.Show()
                ' Phone rows show the details text, then pass the follow-up number to mydisp.
                ' Birthday rows below show only the text.
                telF.rich.Text = dtgView.SelectedRows(0).Cells(2).Value.ToString.Trim
                telF.mydisp(dtgView.SelectedRows(0).Cells(1).Value.ToString.Trim)
            End If
            If dtgView.SelectedRows(0).Cells(0).Value.ToString.Trim = "生日提醒" Then
                Dim telF As New telnote()
                If My.Forms.m_Main IsNot Nothing Then
                    telF.MdiParent = Main
                End If
                telF.Show()
                telF.rich.Text = dtgView.SelectedRows(0).Cells(2).Value.ToString.Trim
            End If
        Else
            MsgBox("没有选择要查看的记录......", MsgBoxStyle.Exclamation, "提示窗口")
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        mycls.MyHelp()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' The refresh rebuilds the whole grid, so birthday rows removed with ToolStripButton2 come
        ' back.
        tsShow_Load(sender, e)
        mysetdtgView(90)
    End Sub

    ''' <summary>
    ''' After confirmation, marks each selected row as reminded in its source table and records a
    ''' log entry for it. Phone and quotation rows are matched by the number in cell 1.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If dtgView.SelectedRows.Count > 0 Then
            If MessageBox.Show("确定要把当前选择的：" & dtgView.SelectedRows.Count.ToString.Trim & "条记录转换为已提醒吗？", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                For Each r As DataGridViewRow In dtgView.SelectedRows
                    If r.Cells(0).Value.ToString.Trim = "电话跟踪" Then
                        ' Once NextYesOrNo is '已提醒', the row no longer meets the '提醒' test in
                        ' myGetTelTs and stays out of later reloads.
                        Dim sqlTxt As String = "update b_tel set nextyesorno='已提醒' where no=@no"
                        myUpdateTs(sqlTxt, r.Cells(1).Value.ToString.Trim)
                        mycls.WriteSqlLog(SystemLoginName, DateTime.Now, "电话跟踪单：" & r.Cells(1).Value.ToString.Trim & "转换为已提醒。")
                    End If
                    If r.Cells(0).Value.ToString.Trim = "报价跟踪" Then
                        Dim sqlTxt As String = "update b_bj set 提醒状况='已提醒' where 单号=@no"
                        myUpdateTs(sqlTxt, r.Cells(1).Value.ToString.Trim)
                        mycls.WriteSqlLog(SystemLoginName, DateTime.Now, "报价单：" & r.Cells(1).Value.ToString.Trim & "转换为已提醒。")
                    End If
                    ' Birthday rows get no database update, so they leave the grid only until the
                    ' next refresh, which Timer runs every 30 seconds. The bound row is deleted:
                    ' Rows.Remove leaves the bound table as it was on Mono, so other rows left the grid.
                    CType(r.DataBoundItem, DataRowView).Delete()
                Next
            End If
        Else
            MsgBox("没有选择要转换的记录......", MsgBoxStyle.Exclamation, "提示窗口")
        End If
    End Sub
    Private Sub myUpdateTs(ByVal sqlStr As String, ByVal no As String)
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.UpdateCommand = New SqlCommand(sqlStr, objSqlcnn)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@no", no)
        objSqladp.UpdateCommand.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' quit must be False before Close, or tsShow_FormClosing cancels the close. Without a main
    ''' window, End stops the whole program.
    ''' </summary>
    Private Sub 退出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出ToolStripMenuItem.Click
        If My.Forms.m_Main IsNot Nothing Then
            quit = False
            Me.Close()
        Else
            quit = False
            End
        End If

    End Sub

    ''' <summary>
    ''' Brings the hidden form back from the tray menu, inside the main window when one exists.
    ''' </summary>
    Private Sub 打开跟踪提醒主窗口ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开跟踪提醒主窗口ToolStripMenuItem.Click
        If My.Forms.m_Main IsNot Nothing Then
            Me.MdiParent = Main
        End If
        Me.Show()
    End Sub

    ''' <summary>
    ''' quit starts True, so any user close, including the title-bar button, only hides the form while
    ''' the tray icon and timers keep running. 退出 must set quit to False before calling Close.
    ''' </summary>
    Private Sub tsShow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closes not started by the user, such as application exit or a system shutdown, are never
        ' cancelled, even while quit is True.
        e.Cancel = quit AndAlso e.CloseReason = CloseReason.UserClosing
        ' The form hides in every case, so a cancelled close still removes the window from view.
        Me.Hide()
    End Sub

    Private Sub 帮助ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 帮助ToolStripMenuItem.Click
        mycls.MyHelp()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Dim aboutf As New About()
        aboutf.StartPosition = FormStartPosition.CenterScreen
        aboutf.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Clears the collected balloon history, then reloads the grid the same way
        ' ToolStripButton7 does.
        showFmStr = String.Empty
        ToolStripButton7_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Opens the settings dialog with only its second tab left in place.
        Dim setF As New mySet()
        setF.TabControl1.SelectedTab = setF.TabPage2
        setF.TabControl1.TabPages.Remove(setF.TabPage1)
        setF.TabControl1.TabPages.Remove(setF.TabPage3)
        setF.ShowDialog()
    End Sub
    ''' <summary>
    ''' Compares each row's column-5 time with the clock at minute precision. For example, a time of
    ''' 14:30:45 and a reminder time of 14:30:00 both format to "… 14:30" and match.
    ''' </summary>
    Private Sub myRunShow()
        Dim Str As String
        Dim transTime As DateTime
        Dim showStr As String
        Try
            For Each r As DataGridViewRow In dtgView.Rows

                ' Phone and quotation rows share one balloon title; any other kind, which here
                ' means birthdays, gets the birthday title.
                If r.Cells(0).Value.ToString.Trim = "电话跟踪" Then
                    Str = "序列号为："
                    NotifyIcon.BalloonTipTitle = "您有任务要做了："
                ElseIf r.Cells(0).Value.ToString.Trim = "报价跟踪" Then
                    Str = "报价单为："
                    NotifyIcon.BalloonTipTitle = "您有任务要做了："
                Else
                    Str = "序列号："
                    NotifyIcon.BalloonTipTitle = "有人过生日了："
                End If
                transTime = CDate(r.Cells(5).Value)
                If DateTime.Now.ToString("yyyy-MM-dd HH:mm") = transTime.ToString("yyyy-MM-dd HH:mm") Then
                    ' The balloon reads cells 0 to 4 and cell 7, so it depends on the column order
                    ' used in table.Rows.Add.
                    showStr = vbCr & "有" & r.Cells(0).Value & "要处理，" & Str & r.Cells(1).Value & vbCr & vbCr & r.Cells(2).Value & vbCr & "当事人：" & r.Cells(3).Value & "的" & r.Cells(4).Value & vbCr & vbCr & r.Cells(7).Value
                    ' Each shown reminder is appended with a timestamp and a separator line,
                    ' building the history that NotifyIcon_DoubleClick displays.
                    showFmStr = showFmStr & vbCr & showStr & vbCr & "此条信息在：" & DateTime.Now.ToString & "提醒。" & vbCr & "============================="
                    NotifyIcon.BalloonTipText = showStr
                    NotifyIcon.ShowBalloonTip(8)
                    ' The sound file is expected under the sound folder beside the executable.
                    ' Background mode returns at once, so the scan goes on while it plays.
                    My.Computer.Audio.Play(Application.StartupPath & "\sound\welcome.wav", AudioPlayMode.Background)
                End If
            Next
        Catch ex As Exception
            ' Any failure ends the scan for this tick and is reported in a message box. The
            ' remaining rows are checked again on the next tick.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示窗口")
        End Try
    End Sub

    Private Sub NotifyIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon.DoubleClick
        ' Opens the history modeless inside the main window when there is one, and as a modal
        ' dialog otherwise.
        Dim txtFr As New telnote()
        If My.Forms.m_Main IsNot Nothing Then
            txtFr.MdiParent = Main
            txtFr.StartPosition = FormStartPosition.CenterScreen
            txtFr.rich.Text = showFmStr
            txtFr.Show()
        Else
            txtFr.StartPosition = FormStartPosition.CenterScreen
            txtFr.rich.Text = showFmStr
            txtFr.ShowDialog()
        End If
    End Sub

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' Reloading before the scan means each check uses the current rows from the database.
        ToolStripButton7_Click(sender, e)
        myRunShow()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Loads ico1.ico or ico2.ico from the ico folder beside the executable.
        Dim ico As New Icon(Application.StartupPath & "\ico\ico" & icoNn.ToString.Trim & ".ico")
        NotifyIcon.Icon = ico
        ' The old icon is disposed only after the new one is on the tray, so the icon being shown
        ' is never disposed.
        If lastIco IsNot Nothing Then
            lastIco.Dispose()
        End If
        lastIco = ico
        icoNn += 1
        ' The counter runs 1, 2, then wraps from 3 back to 1, alternating the two icons.
        If icoNn = 3 Then
            icoNn = 1
        End If
    End Sub
End Class
