Imports System.Data.SqlClient
''' <summary>
''' 本公司部门设置: the company's departments in b_bm (number, name, phone, fax), kept the way
''' Area keeps b_Area.
''' </summary>
Public Class bm
    ''' <summary>
    ''' The connection, adapter and DataSet are shared by the list, the duplicate check, the insert
    ''' and the delete.
    ''' </summary>
    Dim MyCls As New sqlset
    Dim objSqlcnn As New SqlConnection
    Dim objSqladp As New SqlDataAdapter
    Dim objDs As New DataSet

    Private Sub bm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Whole-row selection makes a cell click fill SelectedRows, which btnDel_Click needs to
        ' find the department.
        MyDataGridViewSet()
        Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub

    '部门列表
    Private Sub MyDataGridViewSet()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = MyCls.SqlCnnTxt
        objSqladp.SelectCommand = New SqlCommand("select BmNo as 部门编号,BmName as 部门名称,Tel as 电话,Fax as 传真 from b_bm", objSqlcnn)
        ' Clearing every table also drops temp_find, which myFind recreates when needed.
        objDs.Tables.Clear()
        objSqlcnn.Open()
        objSqladp.Fill(objDs, "b_bm")
        Me.DataGridView1.DataSource = objDs.Tables("b_bm")
    End Sub

    '保存
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The right is checked before any input, so a user without it is never asked for values.
        If Not MyCls.myReadUserSet(SystemLoginName, myQx.ElseMang.NewBM.SystemStr.Trim) Then
            If My.Forms.m_Main IsNot Nothing Then
                Main.TimerStart("您没有［新增本公司部门］的权限......")
            End If
            Exit Sub
        End If
        If txtNo.Text.Trim = String.Empty Then
            MsgBox("请输入部门编号......", MsgBoxStyle.Information, "提示窗口")
            txtNo.Focus()
            Exit Sub
        End If
        If txtName.Text.Trim = String.Empty Then
            MsgBox("请输入部门名称......", MsgBoxStyle.Information, "提示窗口")
            txtName.Focus()
            Exit Sub
        End If
        ' The number is checked first, then the name, each against trimmed text. Together they
        ' keep both unique, which btnDel_Click relies on when it deletes by name.
        If myFind("BmNo", txtNo.Text.Trim) Then
            MsgBox("此部门编号已存在......", MsgBoxStyle.Information, "提示窗口")
            txtNo.Focus()
            Exit Sub
        End If
        If myFind("BmName", txtName.Text.Trim) Then
            MsgBox("此部门名称已存在......", MsgBoxStyle.Information, "提示窗口")
            txtName.Focus()
            Exit Sub
        End If
        ' The insert reuses the connection that myFind opened and Fill left open, because
        ' ExecuteNonQuery needs it open. The duplicate checks must therefore run before this line.
        objSqladp.InsertCommand = New SqlCommand("insert into b_bm (BmNo,BmName,Tel,Fax) values (@BmNo,@BmName,@Tel,@Fax)", objSqlcnn)
        objSqladp.InsertCommand.Parameters.AddWithValue("@BmNo", txtNo.Text.Trim)
        objSqladp.InsertCommand.Parameters.AddWithValue("@BmName", txtName.Text.Trim)
        objSqladp.InsertCommand.Parameters.AddWithValue("@Tel", txtTel.Text.Trim)
        objSqladp.InsertCommand.Parameters.AddWithValue("@Fax", txtFax.Text.Trim)
        objSqladp.InsertCommand.ExecuteNonQuery()
        MyCls.WriteSqlLog(SystemLoginName, Date.Now, "新增本公司部门［" + txtName.Text.Trim + "］")
        ' The list is reloaded before the boxes are cleared, so the new department shows at once.
        MyDataGridViewSet()
        txtNo.Text = String.Empty
        txtName.Text = String.Empty
        txtTel.Text = String.Empty
        txtFax.Text = String.Empty
        MsgBox("保存完成......", MsgBoxStyle.Information, "提示窗口")
        txtNo.Focus()
    End Sub

    '部门编号或名称是否已存在
    Private Function myFind(ByVal column As String, ByVal value As String) As Boolean
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = MyCls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select BmNo from b_bm where " & column & "=@value", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@value", value)
        If objDs.Tables("temp_find") IsNot Nothing Then objDs.Tables("temp_find").Clear()
        objSqladp.Fill(objDs, "temp_find")
        Return objDs.Tables("temp_find").Rows.Count > 0
    End Function

    '删除
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If Not MyCls.myReadUserSet(SystemLoginName, myQx.ElseMang.DelBM.SystemStr.Trim) Then
            If My.Forms.m_Main IsNot Nothing Then
                Main.TimerStart("您没有［删除本公司部门］的权限......")
            End If
            Exit Sub
        End If
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("请选择要删除的部门......", MsgBoxStyle.Information, "提示窗口")
            Exit Sub
        End If
        ' The value is read through the 部门名称 alias, trimmed, and then used as the delete key.
        Dim bmName As String = DataGridView1.SelectedRows(0).Cells("部门名称").Value.ToString.Trim
        If MessageBox.Show("确定要删除部门：" & vbCr & vbCr & bmName, "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
            objSqlcnn.ConnectionString = MyCls.SqlCnnTxt
            objSqlcnn.Open()
            ' Rows are deleted by name, so every row with that name goes. btnSave_Click keeps
            ' names unique.
            objSqladp.DeleteCommand = New SqlCommand("delete from b_bm where BmName=@BmName", objSqlcnn)
            objSqladp.DeleteCommand.Parameters.AddWithValue("@BmName", bmName)
            objSqladp.DeleteCommand.ExecuteNonQuery()
            MyCls.WriteSqlLog(SystemLoginName, Date.Now, "删除本公司部门［" + bmName + "］")
            MyDataGridViewSet()
        End If
    End Sub

    '双击编号框自动生成编号
    Private Sub txtNo_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNo.DoubleClick
        ' This counts only all-digit numbers, as in the customer forms, and passes bmNoLong to
        ' myGetNO.
        txtNo.Text = MyCls.myGetNO("select max(cast(bmno as int)) as ltdno from b_bm where rtrim(ltrim(bmno)) not like '%[^0-9]%'", bmNoLong)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
