' Drives a customer-management window that browses company customers (b_ltd) and personal
' customers (b_individual) in a category/area tree and a grid, shows the contacts of the selected
' customer in a second grid, and deletes, edits or prints the selected records. A single
' connection, adapter and DataSet are reused by every query, and each view fills its own named
' table in that DataSet. The tree is built in two steps at load: category nodes first, then area
' nodes under each category. The table bound to dtgView decides how selection, delete, print and
' edit behave. Each create, delete, edit and print action first checks a permission through
' myCls.myReadUserSet and reports a refusal through Main.TimerStart.
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.SqlClient
Public Class custMang
    ''' <summary>
    ''' myCls supplies the connection string, the permission check, the audit log, the help call,
    ''' printer setup and the company title used by the reports.
    ''' </summary>
    Dim myCls As New sqlset
    ''' <summary>
    ''' Read once when the form is constructed. Only setTreview uses it; every other query method
    ''' reads myCls.SqlCnnTxt again.
    ''' </summary>
    Dim cnnTxt As String = myCls.SqlCnnTxt
    ''' <summary>
    ''' Shared by every query and delete in the form. Each method closes the connection when it is
    ''' open before assigning ConnectionString, because SqlConnection does not allow the connection
    ''' string to change while it is open.
    ''' </summary>
    Dim objSqlcnn As New SqlConnection
    Dim objSqladp As New SqlDataAdapter
    Dim objSqlcmm As New SqlCommand
    ''' <summary>
    ''' Holds one named table per view: b_lui, temp_area, temp_ltd, temp_inf, temp_linkman,
    ''' temp_Popstr and temp_Ltdstr. A table is cleared before it is refilled, so Fill does not add
    ''' new rows after the old ones.
    ''' </summary>
    Dim objds As New DataSet
#Region "窗体控制"
    ''' <summary>
    ''' Closing the form raises FormClosed, which disposes the shared connection.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Every guarded action follows this pattern: the login name and a permission key go to
    ''' myReadUserSet. On False, the refusal text is sent to Main.TimerStart, but only when the main
    ''' form instance exists, and the handler stops before opening anything.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.CustMang.NewLtdCust.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［新建公司客户］的权限......")
            End If
            Exit Sub
        End If
        AddLtd.Show()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.CustMang.NewLtdCustLinkMan.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［新建公司客户联系人］的权限......")
            End If
            Exit Sub
        End If
        linkman.Show()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.CustMang.NewInfCust.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［新建个人客户］的权限......")
            End If
            Exit Sub
        End If
        Individual.Show()
    End Sub
   
    ''' <summary>
    ''' These settings items open their forms directly, with no permission check in this form.
    ''' </summary>
    Private Sub 客户区域设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 客户区域设置ToolStripMenuItem.Click
        Area.Show()
    End Sub

    Private Sub 客户类别设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 客户类别设置ToolStripMenuItem.Click
        CustLui.Show()
    End Sub

    Private Sub 行业设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行业设置ToolStripMenuItem.Click
        HangYe.Show()
    End Sub

    Private Sub 部门设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 部门设置ToolStripMenuItem.Click
        bm.Show()
    End Sub

    Private Sub 人员设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 人员设置ToolStripMenuItem.Click
        pepinf.Show()
    End Sub

    ''' <summary>
    ''' Order matters: setTreview creates the category nodes that setTreeArea then walks, and
    ''' getAllltd runs last, so the grid opens on company customers.
    ''' </summary>
    Private Sub custMang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setTreview()
        ' This must run after setTreview, because area nodes are added only under category nodes
        ' that already exist.
        Call setTreeArea()
        getAllltd()
        dtgView.RowHeadersWidth = 25
        dtgView2.RowHeadersWidth = 25
        ' The fixed width is wider than the usual client area, so the panel extends past the
        ' visible edge of the form.
        Panel1.Width = 2000
    End Sub

    ''' <summary>
    ''' Disposes only the connection. The adapter, command and DataSet fields are left as they are.
    ''' </summary>
    Private Sub custMang_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        objSqlcnn.Dispose()
    End Sub
#End Region
#Region "树形菜单的设置"
#Region "设定TreeView"
    ''' <summary>
    ''' Builds four levels: root (level 0), the company and personal branches keyed "ltd" and
    ''' "Individual" (level 1), one node per b_lui category under each branch (level 2), and later
    ''' the areas (level 3). treView_AfterSelect relies on this depth and on the branch texts.
    ''' </summary>
    Private Sub setTreview()
        Me.treView.Nodes.Add("root", "客户列表", 0, 0)
        Me.treView.Nodes("root").Nodes.Add("ltd", "公司客户", 1, 5)
        Me.treView.Nodes("root").Nodes.Add("Individual", "个人客户", 2, 5)

        ' Closing first lets the connection string be reassigned even if an earlier query left the
        ' connection open.
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = cnnTxt
        objSqladp.SelectCommand = New SqlCommand("select LuiName from b_lui", objSqlcnn)
        ' Without this clear, a second call would add the categories after the old rows and create
        ' duplicate nodes.
        If Not objds.Tables("b_lui") Is Nothing Then objds.Tables("b_lui").Clear()
        objSqlcnn.Open()
        objSqladp.Fill(objds, "b_lui")
        If objds.Tables("b_lui").Rows.Count > 0 Then
            Dim tr As DataRow
            For Each tr In objds.Tables("b_lui").Rows
                ' The same category goes under both branches with different key prefixes. For
                ' example, category "VIP" gives key "ltdVIP" under the company branch and "IndVIP"
                ' under the personal branch, both with the text "VIP", image 4 and selected image
                ' 5.
                Me.treView.Nodes("root").Nodes("ltd").Nodes.Add("ltd" & tr("luiname").ToString.Trim, tr("luiname").ToString.Trim, 4, 5)
                Me.treView.Nodes("root").Nodes("Individual").Nodes.Add("Ind" & tr("luiname").ToString.Trim, tr("luiname").ToString.Trim, 4, 5)
            Next
        End If
        ' Opens every level so the areas that setTreeArea adds later are also shown without a
        ' click.
        Me.treView.ExpandAll()
    End Sub
    ''' <summary>
    ''' Loads every company customer into temp_ltd, binds it to dtgView and updates the count label.
    ''' It runs at load and when the company branch node is selected.
    ''' </summary>
    Public Sub getAllltd()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        Dim sqlstring As String
        ' The aliases become the grid's column headers. RowEnter and the delete code find cells by
        ' the names "客户编号" and "客户名称", so renaming these aliases breaks them.
        sqlstring = "select bmName as 所属部门名称,ywName as 业务员姓名,LtdNo as 客户编号,LtdName as 客户名称,Address as 地址,tel1 as 电话１,tel2 as 电话２,fax1 as 传真１,fax2 as 传真２,postno as 邮政编码,Mail as Email地址,webname as 公司主页,domain as 所属区域,custlui as 客户类别,custway as 所属行业,custsource as 客户来源,custstate as 客户状态,openbank as 开户行,accounts as 帐号,remark as 备注 from b_ltd"
        objSqladp.SelectCommand = New SqlCommand(sqlstring, objSqlcnn)
        If Not objds.Tables("temp_ltd") Is Nothing Then
            objds.Tables("temp_ltd").Clear()
        End If
        objSqlcnn.Open()
        ' Finally closes the connection even when Fill throws. The exception still propagates to
        ' the caller.
        Try
            objSqladp.Fill(objds, "temp_ltd")
        Finally
            objSqlcnn.Close()
        End Try
        ' Binding the DataTable makes dtgView.DataSource.ToString() return "temp_ltd", the table
        ' name. The delete, print, edit and contact handlers branch on that value.
        Me.dtgView.DataSource = objds.Tables("temp_ltd")
        Me.dtgView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Shows the row count. For 12 loaded rows, the label ends in "12条。".
        lb1.Text = "当前符合条件的公司类型客户有：" & objds.Tables("temp_ltd").Rows.Count.ToString.Trim & "条。"
    End Sub
    ''' <summary>
    ''' Runs SQL built by the caller against the same temp_ltd table and grid. The parameter is
    ''' untyped and converted with CStr. After Fill the connection stays open until the next query
    ''' method closes it.
    ''' </summary>
    Public Sub getAllltdFor(ByVal SqlSelectStringLtd)
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        Dim sqlstring As String = CStr(SqlSelectStringLtd)

        objSqladp.SelectCommand = New SqlCommand(sqlstring, objSqlcnn)
        If Not objds.Tables("temp_ltd") Is Nothing Then
            objds.Tables("temp_ltd").Clear()
        End If
        objSqlcnn.Open()
        objSqladp.Fill(objds, "temp_ltd")

        Me.dtgView.DataSource = objds.Tables("temp_ltd")
        Me.dtgView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        lb1.Text = "当前符合条件的公司类型客户有：" & objds.Tables("temp_ltd").Rows.Count.ToString.Trim & "条。"
    End Sub
    ''' <summary>
    ''' The personal-customer counterpart of getAllltd, filling temp_inf from b_individual.
    ''' LinkManNO and LinkManName use the same aliases "客户编号" and "客户名称", so RowEnter and the delete
    ''' code work unchanged on this table.
    ''' </summary>
    Public Sub getAllinf()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        Dim sqlstring As String
        sqlstring = "select bmName as 所属部门名称,ywName as 业务员姓名,LinkManNO as 客户编号,LinkManName as 客户名称,Address as 地址,Tel1 as 电话1,Tel2 as 电话2,Fax1 as 传真1,Fax2 as 传真2,PostNo as 邮政编码,Mail as EMail,WebName as 主页,Domain as 区域,CustLui as 客户类别,CustWay as 行业,CustSource as 客户来源,CustState as 客户状态,OpenBank as 开户行,Accounts as 帐号,Remark as 备注   from b_individual"
        objSqladp.SelectCommand = New SqlCommand(sqlstring, objSqlcnn)
        If Not objds.Tables("temp_inf") Is Nothing Then
            objds.Tables("temp_inf").Clear()
        End If
        objSqlcnn.Open()
        objSqladp.Fill(objds, "temp_inf")
        Me.dtgView.DataSource = objds.Tables("temp_inf")
        Me.dtgView.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        lb1.Text = "当前符合条件的个人类型客户有：" & objds.Tables("temp_inf").Rows.Count.ToString.Trim & "条。"
    End Sub
    ''' <summary>
    ''' sqlString is passed ByRef but is only read, so the caller's string is not changed.
    ''' </summary>
    Public Sub getAllinfFor(ByRef sqlString As String)
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        Dim sqlstring1 As String = sqlString
        objSqladp.SelectCommand = New SqlCommand(sqlstring1, objSqlcnn)
        If Not objds.Tables("temp_inf") Is Nothing Then
            objds.Tables("temp_inf").Clear()
        End If
        objSqlcnn.Open()
        objSqladp.Fill(objds, "temp_inf")
        Me.dtgView.DataSource = objds.Tables("temp_inf")
        Me.dtgView.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        lb1.Text = "当前符合条件的个人类型客户有：" & objds.Tables("temp_inf").Rows.Count.ToString.Trim & "条。"
    End Sub
#End Region
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        myCls.MyHelp()
    End Sub
#Region "树形菜单－公司客户－客户区域的设置"
    ''' <summary>
    ''' Adds each b_area name as a child of every category node in both branches. For 3 categories
    ''' and 2 areas, each branch gets 6 area nodes. The key "area" + name is unique only within its
    ''' parent category, which is enough for Nodes.Add.
    ''' </summary>
    Private Sub setTreeArea()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqladp.SelectCommand = New SqlCommand("select areaname from b_area", objSqlcnn)
        objSqlcnn.Open()
        ' Clearing before Fill keeps a repeated call from adding every area a second time.
        If Not objds.Tables("temp_area") Is Nothing Then objds.Tables("temp_area").Clear()
        objSqladp.Fill(objds, "temp_area")
        If objds.Tables("temp_area").Rows.Count > 0 Then
            Dim tr As DataRow
            Dim tn As TreeNode
            For Each tr In objds.Tables("temp_area").Rows
                For Each tn In treView.Nodes("root").Nodes("ltd").Nodes
                    tn.Nodes.Add("area" & tr("areaname").ToString.Trim, tr("areaname").ToString.Trim, 6, 5)
                Next
                For Each tn In treView.Nodes("root").Nodes("Individual").Nodes
                    tn.Nodes.Add("area" & tr("areaname").ToString.Trim, tr("areaname").ToString.Trim, 6, 5)
                Next
            Next
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Chooses the query by node depth. Level 1 lists the whole branch, level 2 filters by
    ''' category, and level 3 filters by category and area. Branches are identified by node text, so
    ''' the texts "公司客户" and "个人客户" must match setTreview.
    ''' </summary>
    Private Sub treView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treView.AfterSelect
        Dim sqlstring1, sqlstring2, sqlstring3, sqlstring4 As String
        ' Selecting the root runs no query, so the grid keeps whatever it last showed.
        If e.Node.Level.ToString.Trim = "0" Then
            Exit Sub
        ElseIf e.Node.Level.ToString.Trim = "1" Then
            If e.Node.Text.ToString.Trim = "公司客户" Then
                Call getAllltd()
            ElseIf e.Node.Text.ToString.Trim = "个人客户" Then
                Call getAllinf()
            End If
        ElseIf e.Node.Level = 2 Then
            If e.Node.Parent.Text = "公司客户" Then
                ' Replace doubles each single quote so a category name stays one SQL literal. For
                ' example, O'Neil becomes 'O''Neil'.
                sqlstring1 = "select bmName as 所属部门名称,ywName as 业务员姓名,LtdNo as 客户编号,LtdName as 客户名称,Address as 地址,tel1 as 电话１,tel2 as 电话２,fax1 as 传真１,fax2 as 传真２,postno as 邮政编码,Mail as Email地址,webname as 公司主页,domain as 所属区域,custlui as 客户类别,custway as 所属行业,custsource as 客户来源,custstate as 客户状态,openbank as 开户行,accounts as 帐号,remark as 备注 from b_ltd where custlui='" & e.Node.Text.ToString.Trim.Replace("'", "''") & "'"
                Call getAllltdFor(sqlstring1)
                
            End If
            If e.Node.Parent.Text = "个人客户" Then
                sqlstring2 = "select bmName as 所属部门名称,ywName as 业务员姓名,LinkManNO as 客户编号,LinkManName as 客户名称,Address as 地址,Tel1 as 电话1,Tel2 as 电话2,Fax1 as 传真1,Fax2 as 传真2,PostNo as 邮政编码,Mail as EMail,WebName as 主页,Domain as 区域,CustLui as 客户类别,CustWay as 行业,CustSource as 客户来源,CustState as 客户状态,OpenBank as 开户行,Accounts as 帐号,Remark as 备注   from b_individual where CustLui='" & e.Node.Text.ToString.Trim.Replace("'", "''") & "'"
                Call getAllinfFor(sqlstring2)
              
            End If
        ElseIf e.Node.Level = 3 Then
            If e.Node.Parent.Parent.Text = "公司客户" Then
                sqlstring3 = "select bmName as 所属部门名称,ywName as 业务员姓名,LtdNo as 客户编号,LtdName as 客户名称,Address as 地址,tel1 as 电话１,tel2 as 电话２,fax1 as 传真１,fax2 as 传真２,postno as 邮政编码,Mail as Email地址,webname as 公司主页,domain as 所属区域,custlui as 客户类别,custway as 所属行业,custsource as 客户来源,custstate as 客户状态,openbank as 开户行,accounts as 帐号,remark as 备注 from b_ltd where custlui='" & e.Node.Parent.Text.ToString.Trim.Replace("'", "''") & "' and domain='" & e.Node.Text.ToString.Trim.Replace("'", "''") & "'"
                Call getAllltdFor(sqlstring3)
                
            End If
            If e.Node.Parent.Parent.Text = "个人客户" Then
                sqlstring4 = "select bmName as 所属部门名称,ywName as 业务员姓名,LinkManNO as 客户编号,LinkManName as 客户名称,Address as 地址,Tel1 as 电话1,Tel2 as 电话2,Fax1 as 传真1,Fax2 as 传真2,PostNo as 邮政编码,Mail as EMail,WebName as 主页,Domain as 区域,CustLui as 客户类别,CustWay as 行业,CustSource as 客户来源,CustState as 客户状态,OpenBank as 开户行,Accounts as 帐号,Remark as 备注   from b_individual where CustLui='" & e.Node.Parent.Text.ToString.Trim.Replace("'", "''") & "' and Domain='" & e.Node.Text.ToString.Trim.Replace("'", "''") & "'"
                Call getAllinfFor(sqlstring4)
                
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills temp_linkman with the contacts of one customer number and binds it to dtgView2.
    ''' Contacts are matched on b_linkman.ParentNo.
    ''' </summary>
    Private Sub getLinkManFor(ByVal strCustNo As String)
        Dim sqlstring As String
        Dim sqlstring1 As String
        Dim strname As String
        ' When personal customers are bound, the query filters on a fixed literal instead of
        ' @ParentNo. It then returns only b_linkman rows whose ParentNo equals that exact text.
        If dtgView.DataSource.ToString.Trim = "temp_inf" Then
            sqlstring1 = "select LinkManNO as 联系人编号,LinkMan as 联系人,zhiwu as 职务,Bm as 部门,Tel1 as 电话1,Tel2 as 电话2,Fax1 as 传真1,Fax2 as 传真2,Mobile as 手机,Mail as EMail,MyLike as 个人爱好,Birthday as 生日, Remind as 生日提醒,ParentNo as 父公司编号  from b_linkman where ParentNo='没有，要你找不到'"
        Else
            sqlstring1 = "select LinkManNO as 联系人编号,LinkMan as 联系人,zhiwu as 职务,Bm as 部门,Tel1 as 电话1,Tel2 as 电话2,Fax1 as 传真1,Fax2 as 传真2,Mobile as 手机,Mail as EMail,MyLike as 个人爱好,Birthday as 生日, Remind as 生日提醒,ParentNo as 父公司编号  from b_linkman where ParentNo=@ParentNo"
        End If
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqladp.SelectCommand = New SqlCommand(sqlstring1, objSqlcnn)
        ' The parameter is added in both branches. Only the company query's text uses @ParentNo.
        objSqladp.SelectCommand.Parameters.AddWithValue("@ParentNo", strCustNo.ToString.Trim)
        If Not objds.Tables("temp_linkman") Is Nothing Then objds.Tables("temp_linkman").Clear()
        objSqlcnn.Open()
        objSqladp.Fill(objds, "temp_linkman")
        ' Binding this table makes the aliases "联系人编号" and "联系人" the column names that the
        ' contact-delete handler reads.
        Me.dtgView2.DataSource = objds.Tables("temp_linkman")
        strname = "当前的联系人有" & objds.Tables("temp_linkman").Rows.Count.ToString.Trim & "人"
        lb2.Text = strname
    End Sub
    ''' <summary>
    ''' Runs on every row entry, but only while a row is selected. Because of FullRowSelect,
    ''' clicking any cell selects its row.
    ''' </summary>
    Private Sub dtgView_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgView.RowEnter
        If dtgView.SelectedRows.Count > 0 Then
            Try
                ' The customer number is read through the column alias "客户编号", which both customer
                ' selects define. Any failure, such as a missing column or a null cell, empties
                ' the contact grid and shows the error text in lb2.
                Call getLinkManFor(dtgView.Rows(e.RowIndex).Cells("客户编号").Value.ToString.Trim)
            Catch ex As Exception
                If Not objds.Tables("temp_linkman") Is Nothing Then objds.Tables("temp_linkman").Clear()
                lb2.Text = ex.Message
            End Try

        End If
    End Sub
#End Region
#Region "删除客户信息"
    ''' <summary>
    ''' Deletes the rows selected in dtgView, from whichever customer table is bound, after the
    ''' DelCust permission check and a confirmation.
    ''' </summary>
    Private Sub 删除DToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除DToolStripMenuItem.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.CustMang.DelCust.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［删除客户信息］的权限.......")
            End If
            Exit Sub
        End If
        If dtgView.SelectedRows.Count = 0 Then
            MsgBox("没有选择要删除的记录......", MsgBoxStyle.Information, "提示窗口")
            Exit Sub
        End If
        ' Button2 (No) is the default button, so pressing Enter on the prompt does not delete.
        If MessageBox.Show("确定要删除所选定的记录吗？......", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            ' If any other table is bound, neither branch runs and nothing is deleted.
            If dtgView.DataSource.ToString.Trim = "temp_ltd" Then
                Call myDelltd()
            ElseIf dtgView.DataSource.ToString.Trim = "temp_inf" Then
                Call myDelinf()
            End If
        End If
    End Sub
    ''' <summary>
    ''' For each selected company row, this deletes the b_ltd record, writes the log, removes the
    ''' bound row from temp_ltd, and then deletes all b_LinkMan rows whose ParentNo is that company
    ''' number. All commands run on the one connection opened here.
    ''' </summary>
    Private Sub myDelltd()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.Open()
        Dim dtgrow As DataGridViewRow
        Dim strName, LtdNo As String
        For Each dtgrow In dtgView.SelectedRows
            LtdNo = dtgrow.Cells("客户编号").Value.ToString.Trim
            strName = dtgrow.Cells("客户名称").Value.ToString.Trim
            objSqladp.DeleteCommand = New SqlCommand("delete from b_ltd where ltdno=@LtdNo", objSqlcnn)
            objSqladp.DeleteCommand.Parameters.AddWithValue("@LtdNo", LtdNo)
            ' The command runs directly with ExecuteNonQuery. The adapter's DeleteCommand only
            ' holds it, and Update is never called, so the DataTable change below is not sent to
            ' the database.
            objSqladp.DeleteCommand.ExecuteNonQuery()
            ' The log entry is written before the contact delete runs, but its text already says
            ' the company's contacts were deleted too.
            myCls.WriteSqlLog(SystemLoginName, Date.Now, "删除公司客户［" & strName & "］，并对此公司客户的相关联系人信息也做了删除操作。")
            ' The company number is read into LtdNo before the row is removed, so the contact
            ' delete below does not need the grid row. The bound row is deleted: under Mono, Rows.Remove
            ' on a bound grid drops the last grid row instead and leaves the table as it was.
            CType(dtgrow.DataBoundItem, DataRowView).Delete()
            objSqladp.DeleteCommand = New SqlCommand("delete from b_LinkMan where ParentNo=@ParentNo", objSqlcnn)
            objSqladp.DeleteCommand.Parameters.AddWithValue("@ParentNo", LtdNo)
            objSqladp.DeleteCommand.ExecuteNonQuery()
        Next
    End Sub
    ''' <summary>
    ''' The personal-customer counterpart of myDelltd. It deletes by LinkManNO from b_individual and
    ''' has no contact cascade.
    ''' </summary>
    Private Sub myDelinf()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        Dim dtgrow As DataGridViewRow
        Dim strName, LtdNo As String
        For Each dtgrow In dtgView.SelectedRows
            LtdNo = dtgrow.Cells("客户编号").Value.ToString.Trim
            strName = dtgrow.Cells("客户名称").Value.ToString.Trim
            objSqladp.DeleteCommand = New SqlCommand("delete from b_individual where LinkManNO=@LinkManNO", objSqlcnn)
            objSqladp.DeleteCommand.Parameters.AddWithValue("@LinkManNO", LtdNo)
            objSqladp.DeleteCommand.ExecuteNonQuery()
            myCls.WriteSqlLog(SystemLoginName, Date.Now, "删除个人客户［" & strName & "］")
            CType(dtgrow.DataBoundItem, DataRowView).Delete()
        Next
    End Sub
    ''' <summary>
    ''' These select every row of their grid so the delete or print that follows applies to all
    ''' displayed rows.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        dtgView.SelectAll()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        dtgView2.SelectAll()
    End Sub

    ''' <summary>
    ''' Deletes the contacts selected in dtgView2. It uses the same DelCust permission as customer
    ''' deletion.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.CustMang.DelCust.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［删除客户信息］的权限.......")
            End If
            Exit Sub
        End If
        If dtgView2.SelectedRows.Count = 0 Then
            MsgBox("没有选择要删除的记录......", MsgBoxStyle.Information, "提示窗口")
            Exit Sub
        End If
        If MessageBox.Show("确定要删除所选定的记录吗？......", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
            objSqlcnn.ConnectionString = myCls.SqlCnnTxt
            objSqlcnn.Open()
            Dim dtgrow As DataGridViewRow
            Dim strName, LinkManNo As String
            For Each dtgrow In dtgView2.SelectedRows
                ' The cells are found by the aliases that getLinkManFor's query defines.
                LinkManNo = dtgrow.Cells("联系人编号").Value.ToString.Trim
                strName = dtgrow.Cells("联系人").Value.ToString.Trim
                objSqladp.DeleteCommand = New SqlCommand("delete from b_LinkMan  where LinkManNO=@LinkManNO", objSqlcnn)
                objSqladp.DeleteCommand.Parameters.AddWithValue("@LinkManNO", LinkManNo)
                objSqladp.DeleteCommand.ExecuteNonQuery()
                myCls.WriteSqlLog(SystemLoginName, Date.Now, "删除联系人［" & strName & "］")
                CType(dtgrow.DataBoundItem, DataRowView).Delete()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Only checks the permission and tells the user to delete through the grid's context menu.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.CustMang.DelCust.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［删除客户信息］的权限.......")
            End If
            Exit Sub
        End If
        MsgBox("在表格中选择要删除的记录，点右键选择［删除记录］", MsgBoxStyle.Information, "提示窗口")
    End Sub

#End Region
#Region "新联系人客户信息"
    ''' <summary>
    ''' Requires a selected customer row, then goes through ToolStripButton2_Click, which applies
    ''' the permission check and opens linkman. No customer data is passed to that form here.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        If dtgView.SelectedRows.Count > 0 Then
            Call ToolStripButton2_Click(sender, e)
        Else
            MsgBox("请选择要新建联系人的公司客户......", MsgBoxStyle.Exclamation, "提示窗口")
        End If
    End Sub
#End Region
#Region "打印客户信息"
    ''' <summary>
    ''' Uses the PrintCust permission and chooses the report by the bound table name. Any other
    ''' bound table prints nothing.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.CustMang.PrintCust.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［打印客户信息］的权限......")
            End If
            Exit Sub
        End If
        If dtgView.DataSource.ToString = "temp_ltd" Then
            Call myLtdPrtViewDataGet()
        ElseIf dtgView.DataSource.ToString = "temp_inf" Then
            Call myPopPrtViewDataGet()
        End If
    End Sub
    ''' <summary>
    ''' Builds temp_Popstr for the personal report. It takes the selected rows, or every grid row
    ''' when none is selected, and then opens the report.
    ''' </summary>
    Private Sub myPopPrtViewDataGet()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        ' Fill runs select * on b_individual, which gives temp_Popstr the table's column layout.
        ' The grid rows below are then appended to it by position.
        objSqladp.SelectCommand = New SqlCommand("select * from b_individual where linkmanno=''", objSqlcnn)
        If Not objds.Tables("temp_Popstr") Is Nothing Then objds.Tables("temp_Popstr").Clear()
        objSqladp.Fill(objds, "temp_Popstr")
        Dim dtgrow As DataGridViewRow
        Dim LinkManNo, LinkMan, ZhiWu, Bm, Tel1, Tel2, Fax1, Fax2, Mobile, MEmail, MyLike, Birthday, Remind, LinkManState, ParentNo, ywname, bmname, OpenBank, Accounts, Remark As String
        If dtgView.SelectedRows.Count > 0 Then
            ' This message is informational only and has no cancel. Printing continues with the
            ' selected rows.
            MsgBox("您当前选择要打印的记录有：" & dtgView.SelectedRows.Count.ToString.Trim & "条。" & vbCr & vbCr & "不选择将打印当前显示的所有记录。", MsgBoxStyle.Information, "提示窗口")
            For Each dtgrow In dtgView.SelectedRows
                ' Values are read by column position 0–19 of the bound grid, not by name, so
                ' reordering the select's columns changes what each variable receives.
                LinkManNo = dtgrow.Cells(0).Value.ToString.Trim
                LinkMan = dtgrow.Cells(1).Value.ToString.Trim
                Birthday = dtgrow.Cells(2).Value.ToString.Trim
                Bm = dtgrow.Cells(3).Value.ToString.Trim
                Tel1 = dtgrow.Cells(4).Value.ToString.Trim
                Tel2 = dtgrow.Cells(5).Value.ToString.Trim
                Fax1 = dtgrow.Cells(6).Value.ToString.Trim
                Fax2 = dtgrow.Cells(7).Value.ToString.Trim
                Mobile = dtgrow.Cells(8).Value.ToString.Trim
                Remind = dtgrow.Cells(9).Value.ToString.Trim
                MEmail = dtgrow.Cells(10).Value.ToString.Trim
                ywname = dtgrow.Cells(11).Value.ToString.Trim
                LinkManState = dtgrow.Cells(12).Value.ToString.Trim
                ZhiWu = dtgrow.Cells(13).Value.ToString.Trim
                MyLike = dtgrow.Cells(14).Value.ToString.Trim
                bmname = dtgrow.Cells(15).Value.ToString.Trim
                ParentNo = dtgrow.Cells(16).Value.ToString.Trim
                OpenBank = dtgrow.Cells(17).Value.ToString.Trim
                Accounts = dtgrow.Cells(18).Value.ToString.Trim
                Remark = dtgrow.Cells(19).Value.ToString.Trim
                ' Rows.Add assigns values by position to temp_Popstr's columns. This call passes
                ' 22 values, repeating LinkManNo and LinkMan at the end.
                objds.Tables("temp_Popstr").Rows.Add(LinkManNo, LinkMan, Birthday, Bm, Tel1, Tel2, Fax1, Fax2, Mobile, Remind, MEmail, ywname, LinkManState, ZhiWu, MyLike, bmname, ParentNo, OpenBank, Accounts, Remark, LinkManNo, LinkMan)
            Next
            Call myPopPrtView(objds.Tables("temp_Popstr"))
        Else
            ' This check applies only when nothing is selected. An empty grid shows a message and
            ' opens no report.
            If dtgView.Rows.Count = 0 Then
                MsgBox("当前没有要打印的记录.......", MsgBoxStyle.Exclamation, "提示窗口")
                Exit Sub
            End If
            For Each dtgrow In dtgView.Rows
                LinkManNo = dtgrow.Cells(0).Value.ToString.Trim
                LinkMan = dtgrow.Cells(1).Value.ToString.Trim
                Birthday = dtgrow.Cells(2).Value.ToString.Trim
                Bm = dtgrow.Cells(3).Value.ToString.Trim
                Tel1 = dtgrow.Cells(4).Value.ToString.Trim
                Tel2 = dtgrow.Cells(5).Value.ToString.Trim
                Fax1 = dtgrow.Cells(6).Value.ToString.Trim
                Fax2 = dtgrow.Cells(7).Value.ToString.Trim
                Mobile = dtgrow.Cells(8).Value.ToString.Trim
                Remind = dtgrow.Cells(9).Value.ToString.Trim
                MEmail = dtgrow.Cells(10).Value.ToString.Trim
                ywname = dtgrow.Cells(11).Value.ToString.Trim
                LinkManState = dtgrow.Cells(12).Value.ToString.Trim
                ZhiWu = dtgrow.Cells(13).Value.ToString.Trim
                MyLike = dtgrow.Cells(14).Value.ToString.Trim
                bmname = dtgrow.Cells(15).Value.ToString.Trim
                ParentNo = dtgrow.Cells(16).Value.ToString.Trim
                OpenBank = dtgrow.Cells(17).Value.ToString.Trim
                Accounts = dtgrow.Cells(18).Value.ToString.Trim
                Remark = dtgrow.Cells(19).Value.ToString.Trim
                objds.Tables("temp_Popstr").Rows.Add(LinkManNo, LinkMan, Birthday, Bm, Tel1, Tel2, Fax1, Fax2, Mobile, Remind, MEmail, ywname, LinkManState, ZhiWu, MyLike, bmname, ParentNo, OpenBank, Accounts, Remark, LinkManNo, LinkMan)
            Next
            Call myPopPrtView(objds.Tables("temp_Popstr"))
        End If
        
    End Sub
    ''' <summary>
    ''' Loads report\RptCustPop.rpt from the application folder into reportDoc, binds the table,
    ''' sets the ltdName title parameter from myCls.GetLtdName, and shows the logPrint viewer
    ''' modally.
    ''' </summary>
    Public Sub myPopPrtView(ByVal table As DataTable)
        Dim RptFileName As String = Application.StartupPath & "\report\RptCustPop.rpt"
        Dim strTitle As String
        logPrint.rptView.Enabled = True
        reportDoc.Load(RptFileName)
        ' PrinterSet receives the loaded document, so it has to come after Load.
        myCls.PrinterSet(reportDoc, "elsedan")
        reportDoc.SetDataSource(table)
        logPrint.rptView.ReportSource = reportDoc
        logPrint.rptView.ShowRefreshButton = False
        strTitle = myCls.GetLtdName
        reportDoc.SetParameterValue("ltdName", strTitle)
        ' ShowDialog blocks until the viewer closes, so the log entry is written only after
        ' viewing ends.
        logPrint.ShowDialog()
        myCls.WriteSqlLog(SystemLoginName, Date.Now, "个人客户信息打印、查看")
    End Sub
    ''' <summary>
    ''' The company counterpart of myPopPrtViewDataGet. It builds temp_Ltdstr from b_ltd's column
    ''' layout plus the selected or all grid rows.
    ''' </summary>
    Private Sub myLtdPrtViewDataGet()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select * from b_ltd where ltdno=''", objSqlcnn)
        If Not objds.Tables("temp_Ltdstr") Is Nothing Then objds.Tables("temp_Ltdstr").Clear()
        objSqladp.Fill(objds, "temp_Ltdstr")
        Dim dtgrow As DataGridViewRow
        Dim LtdNo, LtdName, Address, Postno, WebName, fax1, fax2, Tel1, Tel2, CustWay, CustSource, CustState, Remark, BmName, CustLui, ywname, domain, Mail, Openbank, accounts As String
        If dtgView.SelectedRows.Count > 0 Then
            MsgBox("您当前选择要打印的记录有：" & dtgView.SelectedRows.Count.ToString.Trim & "条。" & vbCr & vbCr & "不选择将打印当前显示的所有记录。", MsgBoxStyle.Information, "提示窗口")
            For Each dtgrow In dtgView.SelectedRows
                LtdNo = dtgrow.Cells(0).Value.ToString.Trim
                LtdName = dtgrow.Cells(1).Value.ToString.Trim
                Postno = dtgrow.Cells(2).Value.ToString.Trim
                BmName = dtgrow.Cells(3).Value.ToString.Trim
                Address = dtgrow.Cells(4).Value.ToString.Trim
                fax1 = dtgrow.Cells(5).Value.ToString.Trim
                fax2 = dtgrow.Cells(6).Value.ToString.Trim
                Tel1 = dtgrow.Cells(7).Value.ToString.Trim
                Tel2 = dtgrow.Cells(8).Value.ToString.Trim
                CustSource = dtgrow.Cells(9).Value.ToString.Trim
                CustWay = dtgrow.Cells(10).Value.ToString.Trim
                CustLui = dtgrow.Cells(11).Value.ToString.Trim
                ywname = dtgrow.Cells(12).Value.ToString.Trim
                CustState = dtgrow.Cells(13).Value.ToString.Trim
                WebName = dtgrow.Cells(14).Value.ToString.Trim
                domain = dtgrow.Cells(15).Value.ToString.Trim
                Remark = dtgrow.Cells(16).Value.ToString.Trim
                Mail = dtgrow.Cells(17).Value.ToString.Trim
                Openbank = dtgrow.Cells(18).Value.ToString.Trim
                accounts = dtgrow.Cells(19).Value.ToString.Trim
                ' Twenty values are added by position to temp_Ltdstr's columns, in the order the
                ' variables were read.
                objds.Tables("temp_Ltdstr").Rows.Add(LtdNo, LtdName, Postno, BmName, Address, fax1, fax2, Tel1, Tel2, CustSource, CustWay, CustLui, ywname, CustState, WebName, domain, Remark, Mail, Openbank, accounts)
            Next
            Call myLtdPrtView(objds.Tables("temp_Ltdstr"))
        Else
            If dtgView.Rows.Count = 0 Then
                MsgBox("当前没有要打印的记录.......", MsgBoxStyle.Exclamation, "提示窗口")
                Exit Sub
            End If
            For Each dtgrow In dtgView.Rows
                LtdNo = dtgrow.Cells(0).Value.ToString.Trim
                LtdName = dtgrow.Cells(1).Value.ToString.Trim
                Postno = dtgrow.Cells(2).Value.ToString.Trim
                BmName = dtgrow.Cells(3).Value.ToString.Trim
                Address = dtgrow.Cells(4).Value.ToString.Trim
                fax1 = dtgrow.Cells(5).Value.ToString.Trim
                fax2 = dtgrow.Cells(6).Value.ToString.Trim
                Tel1 = dtgrow.Cells(7).Value.ToString.Trim
                Tel2 = dtgrow.Cells(8).Value.ToString.Trim
                CustSource = dtgrow.Cells(9).Value.ToString.Trim
                CustWay = dtgrow.Cells(10).Value.ToString.Trim
                CustLui = dtgrow.Cells(11).Value.ToString.Trim
                ywname = dtgrow.Cells(12).Value.ToString.Trim
                CustState = dtgrow.Cells(13).Value.ToString.Trim
                WebName = dtgrow.Cells(14).Value.ToString.Trim
                domain = dtgrow.Cells(15).Value.ToString.Trim
                Remark = dtgrow.Cells(16).Value.ToString.Trim
                Mail = dtgrow.Cells(17).Value.ToString.Trim
                Openbank = dtgrow.Cells(18).Value.ToString.Trim
                accounts = dtgrow.Cells(19).Value.ToString.Trim
                objds.Tables("temp_Ltdstr").Rows.Add(LtdNo, LtdName, Postno, BmName, Address, fax1, fax2, Tel1, Tel2, CustSource, CustWay, CustLui, ywname, CustState, WebName, domain, Remark, Mail, Openbank, accounts)
            Next
            Call myLtdPrtView(objds.Tables("temp_Ltdstr"))
        End If
        
    End Sub
    ''' <summary>
    ''' Works the same way as myPopPrtView but uses RptCustLtd.rpt and a different log text.
    ''' </summary>
    Public Sub myLtdPrtView(ByVal table As DataTable)
        Dim RptFileName As String = Application.StartupPath & "\report\RptCustLtd.rpt"
        Dim strTitle As String
        logPrint.rptView.Enabled = True
        reportDoc.Load(RptFileName)
        myCls.PrinterSet(reportDoc, "elsedan")
        reportDoc.SetDataSource(table)
        logPrint.rptView.ReportSource = reportDoc
        logPrint.rptView.ShowRefreshButton = False
        strTitle = myCls.GetLtdName
        reportDoc.SetParameterValue("ltdName", strTitle)
        logPrint.ShowDialog()
        myCls.WriteSqlLog(SystemLoginName, Date.Now, "公司客户信息打印、查看")
    End Sub

    ''' <summary>
    ''' Both print menu items reuse the toolbar handler, so they get the same permission check and
    ''' report choice.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        Call ToolStripButton6_Click(sender, e)
    End Sub

    Private Sub 打印PToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打印PToolStripMenuItem.Click
        Call ToolStripButton6_Click(sender, e)
    End Sub
#End Region
#Region "编辑客户信息"
    ''' <summary>
    ''' After the EditCust permission check and a check for a selected row, this opens a new edit
    ''' form for the bound table modally. This handler passes no row data to the form and does not
    ''' reload the grid after the form closes.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.CustMang.EditCust.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［修改客户信息］的权限......")
            End If
            Exit Sub
        End If
        If dtgView.SelectedRows.Count > 0 Then
            If dtgView.DataSource.ToString = "temp_ltd" Then
                Dim frmEditLtd As New EditLtdCust
                frmEditLtd.ShowDialog()
            ElseIf dtgView.DataSource.ToString = "temp_inf" Then
                Dim frmEditLtd As New EditPopCust
                frmEditLtd.ShowDialog()
            End If
        Else
            MsgBox("没有选择要编辑的客户......", MsgBoxStyle.Exclamation, "提示窗口")
        End If
       
    End Sub

    ''' <summary>
    ''' Double-clicking the grid goes through the same permission and selection checks as the
    ''' toolbar button.
    ''' </summary>
    Private Sub dtgView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgView.DoubleClick
        Call ToolStripButton5_Click(sender, e)
    End Sub

    Private Sub 编辑EToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 编辑EToolStripMenuItem.Click
        Call ToolStripButton5_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

    End Sub

#End Region
End Class
