' Keeps the b_dw table of measurement units: it lists every unit in a grid, inserts a new code and
' name pair, and deletes the selected rows. One form-level connection, adapter and DataSet are
' shared by all methods. Loading, saving and deleting each end in mySetdtgView, which reopens the
' connection and refills the grid. Saving and deleting first check the login's permission through
' mycls.myReadUserSet and then write an audit entry through mycls.WriteSqlLog.
Imports System.Data.SqlClient
Public Class dw
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub dw_FormClosed(ByVal sender As System.Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closes the shared connection, which mySetdtgView and mySaveData leave open after they
        ' finish.
        objSqlcnn.Close()
    End Sub

    Dim mycls As New sqlset
    Dim objSqlcnn As New SqlConnection
    Dim objSqladp As New SqlDataAdapter
    Dim objSqlcmm As New SqlCommand
    Dim objDs As New DataSet
    Private Sub dw_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            mySetdtgView()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "系统提示")
        End Try
    End Sub

    Private Sub mySetdtgView()
        ' A state of 1 is ConnectionState.Open. The connection is closed first because
        ' ConnectionString cannot be changed while it is open.
        If objSqlcnn.State = 1 Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        ' The aliased headers 编号 and 计量单位 are the column names that later code uses to reach grid
        ' columns and cells, so changing them breaks the width setting and myDelData.
        objSqladp.SelectCommand = New SqlCommand("select dwNO as 编号,dwName as 计量单位 from b_dw", objSqlcnn)
        ' The table is cleared before Fill so that each refresh replaces the earlier rows instead
        ' of appending to them.
        If objDs.Tables("temp_dddw") Is Nothing = False Then
            objDs.Tables("temp_dddw").Clear()
        End If
        objSqladp.Fill(objDs, "temp_dddw")


        dtgView.DataSource = objDs.Tables("temp_dddw")
        dtgView.RowHeadersWidth = 25
        dtgView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dtgView.Columns("编号").Width = 70
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' If the permission check fails, a notice goes to the main form's timer message, and
        ' nothing is validated or saved.
        If mycls.myReadUserSet(SystemLoginName, myQx.ChanBaseMang.NewDuanWei.SystemStr.Trim) = False Then
            If My.Forms.m_Main Is Nothing = False Then
                My.Forms.Main.TimerStart("您没有［新建计量单位］的权限......")
            End If
            Exit Sub
        End If
        If txtNO.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtNO, "请输入编号......")
            txtNO.Focus()
            Exit Sub
        End If
        If txtDwName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtDwName, "请输入单位名称......")
            txtDwName.Focus()
            Exit Sub
        End If
        Try
            mySaveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "系统提示")
        End Try
    End Sub

    Private Sub mySaveData()
        If objSqlcnn.State = 1 Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select * from b_dw", objSqlcnn)
        If objDs.Tables("temp_getdw") Is Nothing = False Then
            objDs.Tables("temp_getdw").Clear()
        End If
        objSqladp.Fill(objDs, "temp_getdw")
        ' Duplicates are found in memory against the whole table. Single quotes are doubled so the
        ' filter stays valid: an entry of a'b becomes dwno='a''b'. DataTable filters ignore case
        ' by default, so KG matches an existing kg.
        If objDs.Tables("temp_getdw").Select("dwno='" & txtNO.Text.ToString.Trim.Replace("'", "''") & "'").Length > 0 Then
            ErrPro.SetError(txtNO, "此编号已存在，请重新输入......")
            txtNO.Focus()
            Exit Sub
        End If
        If objDs.Tables("temp_getdw").Select("dwname='" & txtDwName.Text.ToString.Trim.Replace("'", "''") & "'").Length > 0 Then
            ErrPro.SetError(txtDwName, "此单位名称已存在，请重新输入.......")
            txtDwName.Focus()
            Exit Sub
        End If

        Dim myString As String
        myString = "insert into b_dw (dwno,dwName)" & " values (@dwno,@dwName)"

        ' The adapter only holds the command; ExecuteNonQuery runs it straight on the connection
        ' opened above.
        objSqladp.InsertCommand = New SqlCommand(myString, objSqlcnn)
        objSqladp.InsertCommand.Parameters.AddWithValue("@dwno", txtNO.Text.ToString.Trim)
        objSqladp.InsertCommand.Parameters.AddWithValue("@dwName", txtDwName.Text.ToString.Trim)
        objSqladp.InsertCommand.ExecuteNonQuery()
        ' The grid is refilled before logging, so an exception from the refresh skips both the
        ' audit entry and the completion message.
        mySetdtgView()
        mycls.WriteSqlLog(SystemLoginName, Date.Now, "新增计量单位［" & txtDwName.Text.ToString.Trim & "］")
        MsgBox("保存完成......", MsgBoxStyle.Information, "提示窗口")
    End Sub

    Private Sub txtNO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNO.TextChanged
        ' Clears the error icon as soon as the box holds non-blank text, and shows it again when
        ' the box is emptied.
        If txtNO.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtNO, "请输入编号......")
            Exit Sub
        End If
        ErrPro.SetError(txtNO, "")
    End Sub

    Private Sub txtDwName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDwName.TextChanged
        If txtDwName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtDwName, "请输入单位名称......")
            Exit Sub
        End If
        ErrPro.SetError(txtDwName, "")
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If mycls.myReadUserSet(SystemLoginName, myQx.ChanBaseMang.DelDuanWei.SystemStr.Trim) = False Then
            If My.Forms.m_Main Is Nothing = False Then
                My.Forms.Main.TimerStart("您没有［删除计量单位］的权限......")
            End If
            Exit Sub
        End If
        Try
            myDelData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "提示窗口")
        End Try
    End Sub

    Private Sub myDelData()
        Dim dwno As String
        If dtgView.SelectedRows.Count = 0 Then
            MsgBox("没有选择要删除的记录......", MsgBoxStyle.Information, "提示窗口")
            Exit Sub
        End If
        ' The second button, No, is the default, so pressing Enter does not delete.
        If MessageBox.Show("确定要删除选择的记录吗？......", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        Dim dgvr As DataGridViewRow
        For Each dgvr In dtgView.SelectedRows
            ' Each selected row's code is read through the aliased column and deleted one at a
            ' time, with one log entry per row.
            dwno = dgvr.Cells("编号").Value.ToString

            ' The delete runs on objSqlcnn without opening it, so it depends on the connection
            ' left open by the last mySetdtgView call; if it is closed, the exception reaches
            ' btnDel_Click's message box.
            objSqladp.DeleteCommand = New SqlCommand("delete from b_dw where dwno=@dwno", objSqlcnn)
            objSqladp.DeleteCommand.Parameters.AddWithValue("@dwno", dwno)
            objSqladp.DeleteCommand.ExecuteNonQuery()
            mycls.WriteSqlLog(SystemLoginName, Date.Now, "删除计量单位［" & dgvr.Cells("计量单位").Value.ToString.Trim & "］")
        Next
        ' The grid is refreshed once, after every selected row has been handled.
        mySetdtgView()

    End Sub
End Class
