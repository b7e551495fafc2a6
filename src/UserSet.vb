' Windows form for managing user accounts: it lists users in the grid, fills the department combo
' box, and adds or deletes users after checking the logged-in user's permissions. Every database
' call shares one connection, adapter and DataSet, and each routine closes the connection before
' reusing it. mySetGrid and mySetCmbBm run at load and assign the connection string that
' mySaveUser later relies on. Each add and delete is logged through mycls.WriteSqlLog, and the
' grid is refreshed afterwards.
Imports System.Data.SqlClient
Public Class UserSet
    ''' <summary>
    ''' Helper object that supplies the connection string, permission checks, logging and number
    ''' generation used throughout this form.
    ''' </summary>
    Dim mycls As New sqlset
    ''' <summary>
    ''' One connection shared by every routine here; it stays open between calls and is only closed
    ''' on reuse or when the form closes.
    ''' </summary>
    Dim objSqlcnn As New SqlConnection
    Dim objSqlcmm As New SqlCommand
    Dim objSqladp As New SqlDataAdapter
    ''' <summary>
    ''' One DataSet holds the cached tables temp_user, temp_bm and temp_user1.
    ''' </summary>
    Dim objDs As New DataSet
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        mycls.MyHelp()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reloads the grid from b_Users, with the columns aliased to Chinese headers that myDele and
    ''' btnQX_Click later look up by name.
    ''' </summary>
    Private Sub mySetGrid()
        ' Open throws if the connection is already open, and ConnectionString can only be changed
        ' while it is closed, so the connection is closed first.
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqladp.SelectCommand = New SqlCommand("SELECT UserNo as 用户编号,UserName as 用户名,BmName as 所属部门 FROM b_Users", objSqlcnn)
        objSqlcnn.Open()
        ' Fill appends rows to an existing table that has no key, so without this clear every
        ' refresh would duplicate the list.
        If Not (objDs.Tables("temp_user") Is Nothing) Then objDs.Tables("temp_user").Clear()
        objSqladp.Fill(objDs, "temp_user")
        dtgView.DataSource = objDs.Tables("temp_user")
        ' Indexes 1 and 2 are the 用户名 and 所属部门 columns, following the order of the SELECT.
        dtgView.Columns(1).Width = 150
        dtgView.Columns(2).Width = 200
    End Sub
    ''' <summary>
    ''' Binds the combo box to the department names; the display text and the value are the same
    ''' column.
    ''' </summary>
    Private Sub mySetCmbBm()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqladp.SelectCommand = New SqlCommand("select bmName from b_bm", objSqlcnn)
        objSqlcnn.Open()
        If Not (objDs.Tables("temp_bm") Is Nothing) Then objDs.Tables("temp_bm").Clear()
        objSqladp.Fill(objDs, "temp_bm")
        cmbBm.DataSource = objDs.Tables("temp_bm")
        cmbBm.DisplayMember = "bmName"
        cmbBm.ValueMember = "bmName"
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' If the permission check fails, the message goes to Main.TimerStart only when
        ' My.Forms.m_Main is not Nothing; either way the add stops.
        If mycls.myReadUserSet(SystemLoginName, myQx.ElseMang.NewUser.SystemStr.Trim) = False Then
            If My.Forms.m_Main Is Nothing = False Then Main.TimerStart("您没有［新建用户］的权限......")
            Return
        End If
        If txtNo.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtNo, "请输入用户编号...")
            txtNo.Focus()
            Exit Sub
        ElseIf txtName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtName, "请输入用户名...")
            txtName.Focus()
            Exit Sub
        ElseIf TxtUserID1.Text.ToString <> txtUserID2.Text.ToString Then
            ErrPro.SetError(txtUserID2, "两次输入的用户密码不一样,请重新输入...")
            TxtUserID1.Focus()
            Exit Sub
        Else
            mySaveUser()
        End If
    End Sub
    ''' <summary>
    ''' Loads every user number and user name so that duplicates can be checked in memory before
    ''' inserting.
    ''' </summary>
    Private Sub mySaveUser()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        ' No connection string is set here; the one assigned by mySetGrid or mySetCmbBm at load is
        ' reused.
        objSqladp.SelectCommand = New SqlCommand("select userno,username from b_users", objSqlcnn)
        objSqlcnn.Open()
        If Not (objDs.Tables("temp_user1") Is Nothing) Then objDs.Tables("temp_user1").Clear()
        objSqladp.Fill(objDs, "temp_user1")
        Dim dr() As DataRow
        ' Single quotes are doubled so that a typed quote cannot break the filter.
        ' DataTable.Select compares case-insensitively by default, so "abc" matches a stored
        ' "ABC".
        dr = objDs.Tables("temp_user1").Select("userno='" & txtNo.Text.ToString.Trim.Replace("'", "''") & "'")
        If dr.Length > 0 Then
            ErrPro.SetError(txtNo, "此用户编号已存在，请重新输入......")
            txtNo.Focus()
            Exit Sub
        Else
            dr = objDs.Tables("temp_user1").Select("username='" & txtName.Text.ToString.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                ErrPro.SetError(txtName, "此用户名已存在，请重新输入......")
                txtName.Focus()
                Exit Sub
            Else
                ' The connection opened a few lines above is still open for this command.
                objSqladp.InsertCommand = New SqlCommand("insert into b_users (UserNO,UserName,ID,BmName) values (@UserNO,@UserName,@ID,@BmName)", objSqlcnn)
                objSqladp.InsertCommand.Parameters.AddWithValue("@UserNO", txtNo.Text.ToString.Trim)
                objSqladp.InsertCommand.Parameters.AddWithValue("@UserName", txtName.Text.ToString.Trim)
                objSqladp.InsertCommand.Parameters.AddWithValue("@ID", mycls.IDto(TxtUserID1.Text.ToString))
                ' The department is taken from the combo box's displayed text, so typed text that
                ' is not in the list is stored as it is.
                objSqladp.InsertCommand.Parameters.AddWithValue("@BmName", cmbBm.Text.ToString.Trim)
                objSqladp.InsertCommand.ExecuteNonQuery()
                ' Refreshing the grid reopens the connection, but the insert has already executed
                ' by then.
                mySetGrid()
                mycls.WriteSqlLog(SystemLoginName, Date.Now, "新增用户名［" & txtName.Text.ToString.Trim & "］")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the grid first, so the connection string is already assigned before any button can be
    ''' used.
    ''' </summary>
    Private Sub UserSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mySetGrid()
        mySetCmbBm()
    End Sub

    Private Sub UserSet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
    End Sub

    Private Sub 刷新RToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刷新RToolStripMenuItem.Click
        mySetGrid()
    End Sub

    Private Sub txtNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNo.TextChanged
        If txtNo.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtNo, "请输入用户编号...")
        Else
            ErrPro.SetError(txtNo, "")
        End If
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If txtName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtName, "请输入用户名...")
        Else
            ErrPro.SetError(txtName, "")
        End If
    End Sub

    ''' <summary>
    ''' This only runs when the second password box changes, so editing the first box alone does not
    ''' update the error.
    ''' </summary>
    Private Sub txtUserID2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserID2.TextChanged
        If TxtUserID1.Text.ToString <> txtUserID2.Text.ToString Then
            ErrPro.SetError(txtUserID2, "两次输入的密码不一样，请重新输入...")
        Else
            ErrPro.SetError(txtUserID2, "")
        End If
    End Sub
    ''' <summary>
    ''' Deletes users by their user name rather than their number, one statement per selected row,
    ''' and each delete takes effect on its own.
    ''' </summary>
    Private Sub myDele()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        For Each mrow As DataGridViewRow In dtgView.SelectedRows
            Dim mName As String = mrow.Cells("用户名").Value.ToString.Trim
            ' Both this check and the current-login check are case-sensitive, and a skipped row
            ' does not stop the remaining rows from being deleted.
            If mName = "admin" Then
                MsgBox("超级用户：admin不能删除...", MsgBoxStyle.Exclamation, "提示窗口")
            Else
                If mName.Trim = SystemLoginName.Trim Then
                    MsgBox("您当前是用此用户登录本系统的，不能删除登录在线状态的用户...", MsgBoxStyle.Exclamation, "提示窗口")
                Else
                    objSqladp.DeleteCommand = New SqlCommand("delete from b_users where username=@UserName", objSqlcnn)
                    objSqladp.DeleteCommand.Parameters.AddWithValue("@UserName", mName)
                    objSqladp.DeleteCommand.ExecuteNonQuery()
                    mycls.WriteSqlLog(SystemLoginName, Date.Now, "删除用户［" & mName & "］")
                End If
            End If
        Next
        ' The grid is reloaded once, after all the selected rows have been handled.
        mySetGrid()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If mycls.myReadUserSet(SystemLoginName, myQx.ElseMang.DelUser.SystemStr.Trim) = False Then
            If My.Forms.m_Main Is Nothing = False Then Main.TimerStart("您没有［删除用户］的权限......")
            Return
        End If
        Dim selrow As Integer = dtgView.SelectedRows.Count
        If selrow > 0 Then
            ' Button2 makes "No" the default answer, so pressing Enter does not delete anything.
            If MessageBox.Show("确定要删除选择的用户吗？" & vbCr & vbCr & "请不要删除已登录在线的用户，否则会出现意想不到的错误......", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                myDele()
            End If
        Else
            MsgBox("没有选择要删除的记录......", MsgBoxStyle.Information, "提示窗口")
        End If
    End Sub

    Private Sub 删除DToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除DToolStripMenuItem.Click
        btnDel_Click(sender, e)
    End Sub

    Private Sub 全选AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全选AToolStripMenuItem.Click
        dtgView.SelectAll()
    End Sub

    ''' <summary>
    ''' Only the first selected row is used, even when several rows are selected.
    ''' </summary>
    Private Sub btnQX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQX.Click
        If mycls.myReadUserSet(SystemLoginName, myQx.ElseMang.QxSet.SystemStr.Trim) = True Then
            If dtgView.SelectedRows.Count = 0 Then
                MsgBox("请选择要设置权限的用户......", MsgBoxStyle.Information, "提示窗口")
                Exit Sub
            ElseIf dtgView.SelectedRows(0).Cells("用户名").Value.ToString.Trim = "admin" Then
                MsgBox("超级用户：Admin不能更改权限......", MsgBoxStyle.Information, "提示窗口")
                Exit Sub
            Else
                ' The chosen user name is stored in qxsetUserName before qxset is shown modally.
                qxsetUserName = dtgView.SelectedRows(0).Cells("用户名").Value.ToString
                qxset.ShowDialog()
            End If
        Else
            ' Unlike the add and delete handlers, this calls Main.TimerStart without first
            ' checking My.Forms.m_Main.
            Main.TimerStart("您没有［权限设置］的权限......")
        End If
    End Sub

    Private Sub 权限设置QToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 权限设置QToolStripMenuItem.Click
        btnQX_Click(sender, e)
    End Sub

    Private Sub txtNo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNo.MouseEnter
        ToolTip.SetToolTip(txtNo, "双击此输入框可以自动生成一个用户编号......")
    End Sub

    ''' <summary>
    ''' The cast makes the maximum numeric: for the numbers "3" and "12" the result is 12, whereas a
    ''' text maximum would give "3".
    ''' </summary>
    Private Sub txtNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNo.DoubleClick
        ' Only stored usernos made of digits are counted; other usernos are skipped.
        txtNo.Text = mycls.myGetNO("select max(cast(userno as int)) as ltdno from b_users where rtrim(ltrim(userno)) not like '%[^0-9]%'", UserLong)
    End Sub
End Class
