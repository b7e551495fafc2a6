''' <summary>
''' Maintains the list of phone follow-up types in table b_tellui through a grid, with add and
''' delete actions. One connection, adapter and DataSet are shared by every method. Each method
''' closes the connection if it is open, reloads the connection string from mycls.SqlCnnTxt and
''' reopens it, so the methods do not depend on call order. Saving checks for duplicates, inserts,
''' logs and reloads the grid. Deleting first checks each selected name against b_tel. Both actions
''' first pass a permission check through mycls.myReadUserSet.
''' </summary>
Public Class telluiSet
    Dim mycls As New sqlset
    ''' <summary>
    ''' The connection stays open after each method returns; only the next reopen or FormClosed
    ''' closes it.
    ''' </summary>
    Dim objSqlcnn As New SqlClient.SqlConnection
    Dim objSqlcmm As New SqlClient.SqlCommand
    Dim objSqladp As New SqlClient.SqlDataAdapter
    Dim objDs As New DataSet

    Private Sub telluiSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call mySetDataGridView()
    End Sub
    Private Sub telluiSet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If objSqlcnn.State <> ConnectionState.Closed Then objSqlcnn.Close()
    End Sub
    Private Sub mySetDataGridView()
        Dim strSql As String

        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()

        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()

        strSql = "select luiNo as 类型编号,luiName as 电话回访类型名称 from b_tellui"

        objSqladp.SelectCommand = New SqlClient.SqlCommand(strSql, objSqlcnn)

        ' Clearing the existing table stops a repeated Fill from appending duplicate rows. It also
        ' keeps the grid bound to the same DataTable object.
        If objDs.Tables("temp_tellui") Is Nothing = False Then objDs.Tables("temp_tellui").Clear()

        objSqladp.Fill(objDs, "temp_tellui")

        dtgView.DataSource = objDs.Tables("temp_tellui")

        dtgView.RowHeadersWidth = 25
        dtgView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Index 1 is the name column because of the order of the select list.
        dtgView.Columns(1).Width = 132

    End Sub
    Private Sub mySave()
        Dim mystr, myILts As String
        Dim strSql As String

        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()

        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()

        Me.objSqladp.SelectCommand = New SqlClient.SqlCommand("select luiNo,luiName from b_tellui", objSqlcnn)

        ' The save check reads a fresh copy of b_tellui into its own table, so rows added
        ' elsewhere since the grid loaded are included.
        If objDs.Tables("temp_save") Is Nothing = False Then objDs.Tables("temp_save").Clear()

        objSqladp.Fill(objDs, "temp_save")

        ' The duplicate test runs in memory through a DataTable filter expression. Single quotes
        ' are doubled so that an input such as A'B becomes the literal 'A''B' and does not break
        ' the filter.
        If objDs.Tables("temp_save").Select("luino='" & txtNo.Text.ToString.Trim.Replace("'", "''") & "'").Length > 0 Then
            ' Chr(13) splits the error tooltip onto two lines.
            ErrPro.SetError(txtNo, "此类型编号已存在，" & Chr(13) & "请重新输入...")
            txtNo.Focus()
            Exit Sub
        End If

        If objDs.Tables("temp_save").Select("luiName='" & txtName.Text.ToString.Trim.Replace("'", "''") & "'").Length > 0 Then
            ErrPro.SetError(txtName, "此类型名称已存在，" & Chr(13) & "请重新输入...")
            txtName.Focus()
            Exit Sub
        End If

        mystr = txtNo.Text.ToString.Trim
        myILts = txtName.Text.ToString.Trim

        ' The insert runs directly on the open connection; the adapter only holds the command. The
        ' values are bound as parameters, not joined into the SQL.
        objSqladp.InsertCommand = New SqlClient.SqlCommand("insert into b_tellui (luiNo,luiName) values (@luiNo,@luiName)", objSqlcnn)
        objSqladp.InsertCommand.Parameters.AddWithValue("@luiNo", mystr)
        objSqladp.InsertCommand.Parameters.AddWithValue("@luiName", myILts)
        objSqladp.InsertCommand.ExecuteNonQuery()

        ' The log entry is written only after ExecuteNonQuery returns, so a failed insert is never
        ' logged.
        mycls.WriteSqlLog(SystemLoginName, Now(), "新建电话回访类型［" & myILts & "］")

        ' Reloading the grid reopens the connection and makes the new row visible.
        Call mySetDataGridView()

        MsgBox("保存完成......", MsgBoxStyle.Information, "提示窗口")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The permission is checked before any input validation. The notice is sent only when the
        ' main form exists; otherwise the click does nothing.
        If mycls.myReadUserSet(SystemLoginName, myQx.TelMang.NewTelLui.SystemStr.Trim) = False Then
            If My.Forms.m_Main Is Nothing = False Then
                My.Forms.Main.TimerStart("您没有［新建电话记录类型］的权限......")
            End If
            Exit Sub
        End If
        If txtNo.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtNo, "类型编号不能为空，" & Chr(13) & "请重新输入...")
            txtNo.Focus()
            Exit Sub
        End If

        If txtName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtName, "类型名称不能为空，" & Chr(13) & "请重新输入...")
            txtName.Focus()
            Exit Sub
        End If

        Try
            ' Database or connection errors from mySave surface here as a message. Duplicate
            ' rejections inside mySave exit without throwing.
            Call mySave()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "提示窗口")
        End Try

    End Sub



    ''' <summary>
    ''' Editing the field clears any error set earlier, including a duplicate error from mySave, as
    ''' soon as the text is not blank.
    ''' </summary>
    Private Sub txtNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNo.TextChanged
        If txtNo.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtNo, "类型编号不能为空，" & Chr(13) & "请重新输入...")
        Else
            ErrPro.SetError(txtNo, "")
        End If
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If txtName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtName, "类型名称不能为空，" & Chr(13) & "请重新输入...")
        Else
            ErrPro.SetError(txtName, "")
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If mycls.myReadUserSet(SystemLoginName, myQx.TelMang.DelTelLui.SystemStr.Trim) = False Then
            If My.Forms.m_Main Is Nothing = False Then
                My.Forms.Main.TimerStart("您没有［删除电话记录类型］的权限......")
            End If
            Exit Sub
        End If

        Try
            Call mydel()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Information, "系统提示")
        End Try
    End Sub
    Private Sub mydel()
        Dim myTelLuiname As String
        Dim rowZero As DataGridViewRow
        Dim strSql As String

        If dtgView.SelectedRows.Count = 0 Then
            MsgBox("没有选择要删除的记录......", MsgBoxStyle.Information, "提示窗口")
            Exit Sub
        End If

        ' The default button is No, so pressing Enter does not delete.
        If MessageBox.Show("确定要删除选择的记录吗？......", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()

            objSqlcnn.ConnectionString = mycls.SqlCnnTxt
            objSqlcnn.Open()

            ' Each iteration calls myFindTelLui, which closes and reopens objSqlcnn and replaces
            ' the adapter's SelectCommand. The delete that follows uses the reopened connection.
            For Each rowZero In dtgView.SelectedRows
                ' The row is found through the name column's display alias, and deletion matches
                ' by name, not by number.
                myTelLuiname = rowZero.Cells.Item("电话回访类型名称").Value.ToString.Trim
                If myFindTelLui(myTelLuiname) = False Then
                    objSqladp.DeleteCommand = New SqlClient.SqlCommand("delete from b_tellui where luiname=@luiname", objSqlcnn)
                    objSqladp.DeleteCommand.Parameters.AddWithValue("@luiname", myTelLuiname)
                    objSqladp.DeleteCommand.ExecuteNonQuery()

                    mycls.WriteSqlLog(SystemLoginName, Now(), "删除电话回访类型［" & myTelLuiname & "］")
                End If

            Next

            ' Runs once after the loop, even if every row was kept, and resets the SelectCommand
            ' that myFindTelLui replaced.
            Call mySetDataGridView()

        End If
    End Sub

    ''' <summary>
    ''' Returns True and shows a warning when any b_tel row has TelLui equal to the trimmed name.
    ''' False means the type is unused and may be deleted.
    ''' </summary>
    Private Function myFindTelLui(ByVal TelLuiStr As String) As Boolean
        Dim strSql As String

        myFindTelLui = False

        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()

        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()

        strSql = "select TelLui from b_tel where TelLui=@TelLui"

        objSqladp.SelectCommand = New SqlClient.SqlCommand(strSql, objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@TelLui", TelLuiStr.ToString.Trim)

        ' Clearing stops earlier lookups' rows from making a later, unused name look referenced.
        If objDs.Tables("temp_FindTelLui") Is Nothing = False Then objDs.Tables("temp_FindTelLui").Clear()

        objSqladp.Fill(objDs, "temp_FindTelLui")

        If objDs.Tables("temp_FindTelLui").Rows.Count > 0 Then
            MsgBox("在电话记录数据库中找到此电话类型［" & TelLuiStr.ToString.Trim & "］的记录，不能删除......", MsgBoxStyle.Exclamation, "提示窗口")
            myFindTelLui = True
        End If

    End Function

End Class
