' Loads the single company record from b_myltdinf into text and masked boxes when the form opens,
' validates the entries, and saves them back. Saving is gated by a permission check for the
' current login, then replaces the table contents inside one transaction and writes a log entry.
' The connection, adapter and dataset are form-level fields reused by both load and save, and
' ErrPro marks the required fields as the user edits them.
Imports System.Data.SqlClient
Public Class myLtdset
	''' <summary>
	''' Supplies the connection string, the permission check and the logging used below.
	''' </summary>
	Dim mycls As New sqlset
	Dim objSqlcnn As New SqlConnection()
	Dim objSqladp As New SqlDataAdapter()
	Dim objDs As New DataSet

	Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub

	Private Sub myLtdset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Closing first lets the same connection object be reopened with a fresh connection
		' string.
		If objSqlcnn.State = ConnectionState.Open Then
			objSqlcnn.Close()
		End If
		objSqlcnn.ConnectionString = mycls.SqlCnnTxt
		objSqlcnn.Open()

		objSqladp.SelectCommand = New SqlCommand("select * from b_myltdinf", objSqlcnn)

		' Clearing an existing temp_myltd table keeps repeated fills from appending duplicate
		' rows.
		If (objDs.Tables("temp_myltd") Is Nothing) = False Then
			objDs.Tables("temp_myltd").Clear()
		End If
		objSqladp.Fill(objDs, "temp_myltd")

		' Only the first row is shown; on an empty table the boxes keep their designer text.
		If objDs.Tables("temp_myltd").Rows.Count > 0 Then
			txtLtdName.Text = objDs.Tables("temp_myltd").Rows(0)("ltdname").ToString.Trim
			txtAddress.Text = objDs.Tables("temp_myltd").Rows(0)("Address").ToString.Trim
			mskTel1.Text = objDs.Tables("temp_myltd").Rows(0)("tel1").ToString.Trim
			mskTel2.Text = objDs.Tables("temp_myltd").Rows(0)("tel2").ToString.Trim
			mskFax1.Text = objDs.Tables("temp_myltd").Rows(0)("Fax1").ToString.Trim
			mskFax2.Text = objDs.Tables("temp_myltd").Rows(0)("Fax2").ToString.Trim
		End If
	End Sub

	Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
		' Without permission, the message is shown only when the main form exists, and nothing is
		' validated or saved.
		If mycls.myReadUserSet(SystemLoginName, myQx.ElseMang.MyLtdSet.SystemStr.Trim) = False Then
			If My.Forms.m_Main Is Nothing = False Then
				Main.TimerStart("您没有［公司信息设置］的权限......")
			End If
			Exit Sub
		End If
		If txtLtdName.Text.ToString.Trim = String.Empty Then
			ErrPro.SetError(txtLtdName, "请输入公司名称......")
			txtLtdName.Focus()
			Exit Sub
		End If

		If txtAddress.Text.ToString.Trim = String.Empty Then
			ErrPro.SetError(txtAddress, "请输入公司地址......")
			txtAddress.Focus()
			Exit Sub
		End If

		' A masked box whose text trims to just "-" is treated as empty, so Tel1 and Fax1 are
		' required while Tel2 and Fax2 are not.
		If mskTel1.Text.ToString.Trim = "-" Then
			ErrPro.SetError(mskTel1, "请输入一个公司电话......")
			mskTel1.Focus()
			Exit Sub
		End If

		If mskFax1.Text.ToString.Trim = "-" Then
			ErrPro.SetError(mskFax1, "请输入一个传真号码......")
			mskFax1.Focus()
			Exit Sub
		End If

		Call mySave()
	End Sub

	''' <summary>
	''' Runs the delete and the insert on one transaction, so the table ends with exactly the one
	''' row entered, or is left unchanged if either step fails.
	''' </summary>
	Private Sub mySave()
		If objSqlcnn.State = ConnectionState.Open Then
			objSqlcnn.Close()
		End If
		objSqlcnn.ConnectionString = mycls.SqlCnnTxt
		objSqlcnn.Open()

		Dim objTrans As SqlTransaction = objSqlcnn.BeginTransaction()
		Try
			' Removes every existing row, so the table holds at most one company record after the
			' insert.
			objSqladp.DeleteCommand = New SqlCommand("delete  from  b_myltdinf", objSqlcnn, objTrans)
			objSqladp.DeleteCommand.ExecuteNonQuery()


			objSqladp.InsertCommand = New SqlCommand("insert into  b_myltdinf (ltdname,address,tel1,tel2,fax1,fax2) values(@ltdname,@address,@tel1,@tel2,@fax1,@fax2)", objSqlcnn, objTrans)
			objSqladp.InsertCommand.Parameters.AddWithValue("@ltdname", txtLtdName.Text.ToString.Trim)
			objSqladp.InsertCommand.Parameters.AddWithValue("@address", txtAddress.Text.ToString.Trim)
			objSqladp.InsertCommand.Parameters.AddWithValue("@tel1", mskTel1.Text.ToString.Trim)
			objSqladp.InsertCommand.Parameters.AddWithValue("@tel2", mskTel2.Text.ToString.Trim)
			objSqladp.InsertCommand.Parameters.AddWithValue("@fax1", mskFax1.Text.ToString.Trim)
			objSqladp.InsertCommand.Parameters.AddWithValue("@fax2", mskFax2.Text.ToString.Trim)
			objSqladp.InsertCommand.ExecuteNonQuery()
			objTrans.Commit()
		Catch
			' Rolls back so the delete is undone, then rethrows, which skips the log entry and the
			' success message.
			objTrans.Rollback()
			Throw
		End Try

		' Reached only after a successful commit.
		mycls.WriteSqlLog(SystemLoginName, Date.Now, "设置公司信息")
		MsgBox("保存完成.......", MsgBoxStyle.Information, "提示窗口")


	End Sub

	''' <summary>
	''' Sets or clears the error mark live, so a warning raised by the save checks disappears once
	''' text is typed.
	''' </summary>
	Private Sub txtLtdName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLtdName.TextChanged
		If txtLtdName.Text.ToString.Trim = String.Empty Then
			ErrPro.SetError(txtLtdName, "请输入公司名称......")
		Else
			ErrPro.SetError(txtLtdName, "")
		End If
	End Sub

	Private Sub txtAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddress.TextChanged
		If txtAddress.Text.ToString.Trim = String.Empty Then
			ErrPro.SetError(txtAddress, "请输入公司地址......")
		Else
			ErrPro.SetError(txtAddress, "")
		End If
	End Sub

	''' <summary>
	''' Runs on KeyDown, so it tests the text as it was before the pressed key takes effect.
	''' </summary>
	Private Sub mskTel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskTel1.KeyDown
		If mskTel1.Text.ToString.Trim = "-" Then
			ErrPro.SetError(mskTel1, "请输入一个公司电话......")
		Else
			ErrPro.SetError(mskTel1, "")
		End If
	End Sub

	Private Sub mskFax1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskFax1.KeyDown
		If mskFax1.Text.ToString.Trim = "-" Then
			ErrPro.SetError(mskFax1, "请输入一个传真号码......")
		Else
			ErrPro.SetError(mskFax1, "")
		End If
	End Sub
End Class
