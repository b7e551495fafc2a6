' A Windows form for maintaining customer areas in table b_Area: it lists areas in a grid, adds an
' area, and deletes the selected area. Before either change it checks the user's permission. All
' handlers share one connection, adapter and DataSet. Each handler closes the connection if open,
' resets its connection string, reopens it and installs a fresh command on the adapter. After any
' insert or delete the grid is refilled through MyDataGridViewSet.
Imports System.Data.SqlClient
Public Class Area

#Region "类模块参数定义"

    ''' <summary>
    ''' Besides the connection text, this object supplies the permission check, the SQL log writer
    ''' and the help call used by the handlers.
    ''' </summary>
    Dim MyCls As New sqlset                '实例化自定义类
    Dim Cnntxt As String = MyCls.SqlCnnTxt
    ''' <summary>
    ''' These four objects are shared by every handler, so each handler overwrites the adapter's
    ''' commands and reuses the same DataSet.
    ''' </summary>
    Dim objSqlcnn As New SqlConnection
    Dim objSqladp As New SqlDataAdapter
    Dim objSqlcmm As New SqlCommand
    Dim objDs As New DataSet

#End Region

    '关闭窗口
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()

    End Sub
    '确定按钮，保存
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The permission check runs before any input checks. If it is denied, the message is shown
        ' only when the main form exists, and the handler exits in both cases.
        If Not MyCls.myReadUserSet(SystemLoginName, myQx.CustMang.NewCustArea.SystemStr.Trim) Then
            If My.Forms.m_Main IsNot Nothing Then
                Main.TimerStart("您没有［新建客户区域］的权限......")
            End If
            Exit Sub
        End If
        If txtNo.Text.ToString.Trim = String.Empty Then
            MsgBox("请输入区域编号......", MsgBoxStyle.Information, "提示窗口")
            txtNo.Focus()
            Exit Sub
        End If
        '判断区域名称为空的情况
        If txtName.Text.ToString.Trim = String.Empty Then
            MsgBox("请输入区域名称......", MsgBoxStyle.Information, "提示窗口")
            txtName.Focus()
            Exit Sub
        End If
        '检查区域编号是否已存在
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = Cnntxt
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select * from b_Area where AreaNo=@AreaNo", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@AreaNo", txtNo.Text.ToString.Trim)
        objSqlcnn.Open()
        ' Clearing the tables also removes the grid's "AreaName" table from the DataSet. The grid
        ' is rebound by MyDataGridViewSet after a successful save.
        objDs.Tables.Clear()
        objSqladp.Fill(objDs, "b_Area")
        ' For example, entering number "01" when a row with AreaNo "01" exists gives a count of 1,
        ' so nothing is saved.
        If objDs.Tables("b_Area").Rows.Count > 0 Then
            MsgBox("此区域编号已存在......", MsgBoxStyle.Information, "提示窗口")
            txtNo.Focus()
            Exit Sub
        End If
        '检查区域名称是否已存在~~~~~~~~~
        objDs.Tables.Clear()
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select * from b_Area where AreaName=@AreaName", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@AreaName", txtName.Text.ToString.Trim)
        objSqladp.Fill(objDs, "b_Area")
        If objDs.Tables("b_Area").Rows.Count > 0 Then
            MsgBox("此区域名称已存在. .....", MsgBoxStyle.Information, " 提示窗口")
            txtName.Focus()
            Exit Sub
        End If
        '调用保存数据的函数2007-1-19
        SaveArea()
        MyDataGridViewSet()

    End Sub


    '保存数据的其他函数
    Private Sub SaveArea()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = Cnntxt
        ' The insert command is held on the adapter but run directly with ExecuteNonQuery, not
        ' through an adapter update.
        objSqladp.InsertCommand = New SqlClient.SqlCommand("insert into b_Area (AreaNo,AreaName) values (@AreaNo,@AreaName)", objSqlcnn)
        objSqladp.InsertCommand.Parameters.AddWithValue("@AreaNo", txtNo.Text.ToString.Trim)
        objSqladp.InsertCommand.Parameters.AddWithValue("@AreaName", txtName.Text.ToString.Trim)
        ' The connection was closed a few lines earlier, so this always reopens it.
        If objSqlcnn.State = ConnectionState.Closed Then objSqlcnn.Open()
        objSqladp.InsertCommand.ExecuteNonQuery()
        ' The log entry is written before the text boxes are cleared, because it reads the name
        ' from them.
        MyCls.WriteSqlLog(SystemLoginName, Date.Now, "新增区域名称［" + txtName.Text.ToString.Trim + "］")
        txtNo.Text = String.Empty
        txtName.Text = String.Empty
        MsgBox("保存完成......", MsgBoxStyle.Information, "提示窗口")

        txtNo.Focus()

    End Sub

    '客户区域列表
    Private Sub MyDataGridViewSet()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = Cnntxt
        ' The aliases become the grid headers. The load handler sizes the columns by index, so
        ' this column order matters.
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select AreaNo as 区域编号,AreaName as 区域名称 from b_Area", objSqlcnn)
        objDs.Tables.Clear()
        objSqlcnn.Open()
        ' The grid is bound to the table named "AreaName", so this name must match the table read
        ' on the next line.
        objSqladp.Fill(objDs, "AreaName")
        Me.DataGridView1.DataSource = objDs.Tables("AreaName")

    End Sub

    '加载初始化窗口数据
    Private Sub Area_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyCls.DoAll()
        MyDataGridViewSet()
        ' The column widths are set only after binding, because the columns come from the filled
        ' table.
        Me.DataGridView1.RowHeadersWidth = 24
        Me.DataGridView1.Columns(0).Width = 80
        Me.DataGridView1.Columns(1).Width = 140
        Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Sub

    '关闭窗口时释放连接
    Private Sub Area_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        objSqlcnn.Dispose()
    End Sub

    '帮助按钮
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        MyCls.DoAll()
        MyCls.MyHelp()
    End Sub
    '删除按钮
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If Not MyCls.myReadUserSet(SystemLoginName, myQx.CustMang.DelCustArea.SystemStr.Trim) Then
            If My.Forms.m_Main IsNot Nothing Then
                Main.TimerStart("您没有［删除客户区域］的权限......")
            End If
            Exit Sub
        End If
        ' Only the first selected row is used. Cell 1 holds the area name, which identifies the
        ' row to delete.
        If DataGridView1.SelectedRows.Count > 0 Then
            Dim MyConfh As String = Me.DataGridView1.SelectedRows(0).Cells(1).Value.ToString.Trim
            '检查区域下是否有客户
            If myFindCustArea(MyConfh) Then
                '有客户在此区域
                Exit Sub
            End If
            ' The default button is No, so pressing Enter cancels the delete.
            If MessageBox.Show("确定要删除区域名称：" & vbCr & vbCr & MyConfh, "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) _
                = DialogResult.Yes Then
                ' The delete matches on name, so it removes every b_Area row with that name.
                objSqladp.DeleteCommand = New SqlClient.SqlCommand("delete from b_Area where AreaName=@AreaName", objSqlcnn)
                objSqladp.DeleteCommand.Parameters.AddWithValue("@AreaName", MyConfh)
                If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
                objSqlcnn.ConnectionString = Cnntxt
                objSqlcnn.Open()
                objSqladp.DeleteCommand.ExecuteNonQuery()
                '更新表格
                MyDataGridViewSet()
                MyCls.WriteSqlLog(SystemLoginName, Date.Now, "删除区域［" + MyConfh + "］")
            End If
        Else
            MsgBox("请选择要删除的选项......", MsgBoxStyle.Information, "提示窗口")
        End If
    End Sub

    '检查是否有客户在要删除的区域中
    Private Function myFindCustArea(ByVal Area As String) As Boolean
        ' The result stays False unless a matching customer is found.
        myFindCustArea = False
        '在客户数据库中找
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = MyCls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select domain from b_ltd where domain=@domain", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@domain", Area.ToString.Trim)
        ' Fill adds rows to an existing table, so the old rows are cleared first. Otherwise a
        ' previous result would inflate the count.
        If objDs.Tables("temp_FindCustArea") IsNot Nothing Then objDs.Tables("temp_FindCustArea").Clear()
        objSqladp.Fill(objDs, "temp_FindCustArea")
        If objDs.Tables("temp_FindCustArea").Rows.Count > 0 Then
            '有此区域的客户存在
            MsgBox("在公司客户数据库中找到此区域［" + Area.ToString.Trim + "］的客户，不能删除......", MsgBoxStyle.Exclamation, "提示窗口")
            myFindCustArea = True
        Else
            '在个人数据库中找
            objSqladp.SelectCommand = New SqlClient.SqlCommand("select domain from b_individual where domain=@domain", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@domain", Area.ToString.Trim)
            If objDs.Tables("temp_FindCustArea") IsNot Nothing Then objDs.Tables("temp_FindCustArea").Clear()
            objSqladp.Fill(objDs, "temp_FindCustArea")
            If objDs.Tables("temp_FindCustArea").Rows.Count > 0 Then
                '有此区域的客户存在
                MsgBox("在个人客户数据库中找到此区域［" + Area.ToString.Trim + "］的客户，不能删除......", MsgBoxStyle.Exclamation, "提示窗口")
                myFindCustArea = True
            End If
        End If

    End Function

End Class
