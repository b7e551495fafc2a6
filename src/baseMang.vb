' Shows product categories and their products as a two-level tree read from SQL Server, and lets
' the user add, edit, delete, search and print them. All database work shares one connection,
' adapter and dataset held in fields; each routine closes the connection if it is open, sets the
' connection string from myCls again and reopens it before querying. After a dialog that may
' change data, mysetMytreViewLui rebuilds the whole tree. Most actions first ask
' myCls.myReadUserSet for a permission, and a False result stops the action, with a notice sent
' through Main.TimerStart when Main exists. Menu items forward to the toolbar handlers, so each of
' those checks lives in one place.
Imports System.Data.SqlClient
Public Class baseMang
    Dim myCls As New sqlset
    Dim objSqlcnn As New SqlConnection
    Dim objSqlcmm As New SqlCommand
    Dim objSqladp As New SqlDataAdapter
    ''' <summary>
    ''' Holds the tables "temp_base" and "temp_prtchanbase" across calls, so each table is cleared
    ''' before it is filled again.
    ''' </summary>
    Dim objDs As New DataSet


    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds a root node with category nodes under it, keyed by LuiName. Product nodes go under
    ''' the category whose key equals the product's luiname, and each product node is keyed by
    ''' channo. For example, category "Tea" with LuiNO "01" shows as "Tea  [01]".
    ''' </summary>
    Private Sub mysetMytreViewLui()
        Dim myDr As DataRow
        Dim myName As String
        Dim mytext As String

        treView.Nodes.Clear()
        '新建根节点
        treView.Nodes.Add("root", "产品信息", 0, 0)

        ' The same connection object is reused, and Open on a connection that is already open
        ' throws, so it is closed first.
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        '连接数据库
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        '设置数据库查询
        objSqladp.SelectCommand = New SqlCommand("select * from b_luibase", objSqlcnn)
        ' Fill appends rows to an existing table, so without this Clear the nodes would be added
        ' twice.
        If Not (objDs.Tables("temp_base") Is Nothing) Then
            objDs.Tables("temp_base").Clear()
        End If
        objSqladp.Fill(objDs, "temp_base")
        '将产品类别信息添加入节点
        If objDs.Tables("temp_base").Rows.Count > 0 Then
            For Each myDr In objDs.Tables("temp_base").Rows
                myName = myDr("LuiName").ToString.Trim
                mytext = myDr("LuiName").ToString.Trim + "  [" + myDr("LuiNO").ToString.Trim + "]"
                treView.Nodes("root").Nodes.Add(myName, mytext, 1, 4)
            Next
            '设置数据库查询
            objSqladp.SelectCommand = New SqlCommand("select * from b_chanbase", objSqlcnn)
            If Not (objDs.Tables("temp_base") Is Nothing) Then
                objDs.Tables("temp_base").Clear()
            End If
            objSqladp.Fill(objDs, "temp_base")
            If objDs.Tables("temp_base").Rows.Count > 0 Then
                For Each myDr In objDs.Tables("temp_base").Rows
                    myName = myDr("channo").ToString.Trim
                    mytext = myDr("channame").ToString.Trim + "  [编号：" + myDr("channo").ToString.Trim + "　单位：" + myDr("dw").ToString.Trim + "]"
                    ' Each product's luiname must match the name of a loaded category. Otherwise
                    ' the key lookup gives Nothing and Add raises an exception, which the caller's
                    ' Catch shows.
                    treView.Nodes("root").Nodes(myDr("luiname").ToString.Trim).Nodes.Add(myName, mytext, 3, 4)
                Next
            End If
        End If
        treView.Nodes("root").Expand()
    End Sub
   
    ''' <summary>
    ''' Load errors are shown in a message box instead of leaving the form unhandled.
    ''' </summary>
    Private Sub baseMang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            mysetMytreViewLui()
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, "提示窗口")
        End Try
    End Sub

    ''' <summary>
    ''' Releases the shared connection when the form closes.
    ''' </summary>
    Private Sub baseMang_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If objSqlcnn.State <> ConnectionState.Closed Then
            objSqlcnn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Checks the permission, shows the dialog modally, then reloads the tree so a new category
    ''' appears.
    ''' </summary>
    Private Sub 新增产品类别DToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新增产品类别DToolStripMenuItem.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.ChanBaseMang.NewChanLui.SystemStr.Trim) = False Then
            If Not (Main Is Nothing) Then
                Main.TimerStart("您没有［新建产品类别］的权限......")
            End If
            Exit Sub
        End If
        LuiBase.ShowDialog()
        mysetMytreViewLui()
    End Sub

    Private Sub 新增产品信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新增产品信息ToolStripMenuItem.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.ChanBaseMang.NewChanBase.SystemStr.Trim) = False Then
            If Not (Main Is Nothing) Then
                Main.TimerStart("您没有［新建产品信息］的权限......")
            End If
            Exit Sub
        End If
        NewBase.ShowDialog()
        mysetMytreViewLui()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        mysetMytreViewLui()
    End Sub

    ''' <summary>
    ''' Runs in this order: permission, a selection exists, the selection is not the root, then
    ''' confirmation. Button2 (No) is the default answer. The node level picks category or product
    ''' deletion.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.ChanBaseMang.DelChanBase.SystemStr.Trim) = False Then
            If Not (Main Is Nothing) Then
                Main.TimerStart("您没有［删除产品信息］的权限......")
            End If
            Exit Sub
        End If
        If treView.SelectedNode Is Nothing Then
            Exit Sub
        End If
        If treView.SelectedNode.Level = 0 Then
            MsgBox("请选择要删除的对象.....", vbInformation, "提示窗口")
            Exit Sub
        End If
        If MessageBox.Show("确定要删除选择的对象吗？......", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        If treView.SelectedNode.Level = 1 Then
            Try
                myDelLui()
            Catch ex As Exception
                MsgBox(ex.Message, vbInformation, "系统提示")
            End Try
        ElseIf treView.SelectedNode.Level = 2 Then
            Try
                myDelName()
            Catch ex As Exception
                MsgBox(ex.Message, vbInformation, "系统提示")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Refuses to delete while the node has children. The count comes from the tree, so it reflects
    ''' the data as last loaded. The node Name was set to LuiName, so it matches the delete's WHERE
    ''' clause.
    ''' </summary>
    Private Sub myDelLui()
        Dim myText As Object
        If treView.SelectedNode.Nodes.Count > 0 Then
            MsgBox("此类别下有 " + treView.SelectedNode.Nodes.Count.ToString.Trim + " 项产品信息，不能删除......", vbInformation, "提示窗口")
            Exit Sub
        End If
        myText = treView.SelectedNode.Name.ToString.Trim
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        '连接数据库
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.DeleteCommand = New SqlCommand("delete from b_luibase where LuiName=@LuiName", objSqlcnn)
        objSqladp.DeleteCommand.Parameters.AddWithValue("@LuiName", myText)
        objSqladp.DeleteCommand.ExecuteNonQuery()
        ' The log uses the node's display text, for example "Tea  [01]", not the bare key.
        myCls.WriteSqlLog(SystemLoginName, Now(), "删除产品类别：" + treView.SelectedNode.Text.ToString.Trim)
        ' Removes only this node instead of reloading the tree.
        treView.SelectedNode.Remove()
    End Sub
    ''' <summary>
    ''' Product node keys were set from channo, so the node Name matches chanNO in the delete.
    ''' </summary>
    Private Sub myDelName()
        Dim myText As Object = treView.SelectedNode.Name.ToString.Trim
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        '连接数据库
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.DeleteCommand = New SqlCommand("delete from b_chanbase where chanNO=@chanNO", objSqlcnn)
        objSqladp.DeleteCommand.Parameters.AddWithValue("@chanNO", myText)
        objSqladp.DeleteCommand.ExecuteNonQuery()
        myCls.WriteSqlLog(SystemLoginName, Now(), "删除产品：" + treView.SelectedNode.Text.ToString.Trim)
        treView.SelectedNode.Remove()
    End Sub

    ''' <summary>
    ''' The permission checked depends on the level, so the level is read first. Level 0 reaches the
    ''' Else message. The selected node is not passed to the edit dialogs; the tree is reloaded
    ''' after each one closes.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If treView.SelectedNode Is Nothing Then
            Exit Sub
        End If
        If treView.SelectedNode.Level = 1 Then
            If myCls.myReadUserSet(SystemLoginName, myQx.ChanBaseMang.EditChanLui.SystemStr.Trim) = False Then
                If Not (Main Is Nothing) Then
                    Main.TimerStart("您没有［修改产品类别］的权限......")
                End If
                Exit Sub
            End If
            Try
                editluibase.ShowDialog()
                mysetMytreViewLui()
            Catch ex As Exception
                MsgBox(ex.Message, vbInformation, "系统提示")
            End Try
            ' Without this exit, the level 2 test below would run for a level 1 node and reach its
            ' Else message.
            Exit Sub
        End If
        If treView.SelectedNode.Level = 2 Then
            If myCls.myReadUserSet(SystemLoginName, myQx.ChanBaseMang.EditChanBase.SystemStr.Trim) = False Then
                If Not (Main Is Nothing) Then
                    Main.TimerStart("您没有［修改产品信息］的权限......")
                End If
                Exit Sub
            End If
            Try
                editbase.ShowDialog()
                mysetMytreViewLui()
            Catch ex As Exception
                MsgBox(ex.Message, vbInformation, "系统提示")
            End Try


        Else
            MsgBox("请选择要修改的对象......", vbInformation, "提示窗口")
            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Search has no permission check and no reload, since it changes nothing here.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        seekbase.ShowDialog()
    End Sub

    ''' <summary>
    ''' The menu items below only forward to other handlers, so permission checks and errors behave
    ''' the same as for the toolbar buttons.
    ''' </summary>
    Private Sub 新增产品类别LToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新增产品类别LToolStripMenuItem.Click
        新增产品类别DToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub 新增产品信息NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新增产品信息NToolStripMenuItem.Click
        新增产品信息ToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub 删除DToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除DToolStripMenuItem.Click
        ToolStripButton2_Click(sender, e)
    End Sub

    Private Sub 编辑EToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 编辑EToolStripMenuItem.Click
        ToolStripButton3_Click(sender, e)
    End Sub

    Private Sub 查找FToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查找FToolStripMenuItem.Click
        ToolStripButton4_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        mysetMytreViewLui()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.ChanBaseMang.PrintChanBase.SystemStr.Trim) = False Then
            If Not (Main Is Nothing) Then
                Main.TimerStart("您没有［打印产品信息］的权限......")
            End If
            Exit Sub
        End If
        myPopPrtView()
    End Sub

    Private Sub 打印PToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打印PToolStripMenuItem.Click
        ToolStripButton6_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Fills "temp_prtchanbase" with all products and loads RptChanBase.rpt from the report folder
    ''' under the startup path. It applies printer settings through myCls, binds the table, sets the
    ''' "ltdName" parameter and shows the viewer modally.
    ''' </summary>
    Private Sub myPopPrtView()
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        '连接数据库
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        '设置数据库查询
        objSqladp.SelectCommand = New SqlCommand("select * from b_chanbase", objSqlcnn)
        If Not (objDs.Tables("temp_prtchanbase") Is Nothing) Then
            objDs.Tables("temp_prtchanbase").Clear()
        End If

        objSqladp.Fill(objDs, "temp_prtchanbase")

        Dim rptpath, ltdName As String

        rptpath = Application.StartupPath + "\report\" + "RptChanBase.rpt"
        logPrint.rptView.Enabled = True
        ' The report file must exist at this path before the load.
        reportDoc.Load(rptpath)

        myCls.PrinterSet(reportDoc, "elsedan")

        ' The data source and the parameter are both set before the dialog opens, so the viewer
        ' renders with them.
        reportDoc.SetDataSource(objDs.Tables("temp_prtchanbase"))
        logPrint.rptView.ReportSource = reportDoc
        logPrint.rptView.ShowRefreshButton = False

        ltdName = myCls.GetLtdName

        reportDoc.SetParameterValue("ltdName", ltdName)
        logPrint.ShowDialog()
        ' Written after the viewer closes, so the log entry covers viewing as well as printing.
        myCls.WriteSqlLog(SystemLoginName, Now, "产口基本信息打印、查看")
    End Sub
End Class
