''' <summary>
''' Lets the logged-in user change their password. On load the username box is filled from
''' Module1.SystemLoginName. The OK handler looks the user up in b_users and compares mycls.IDto of
''' the old-password entry with the stored ID. It then checks that both new entries match and stores
''' mycls.IDto of the new one. The connection opens on the first OK click and is closed when the
''' form closes.
''' </summary>
Public Class edituserid
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub edituserid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtUsername.Text = Module1.SystemLoginName.Trim()
    End Sub
    Private Sub edituserid_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        objcnn.Close()
    End Sub
    Dim objcnn As New SqlClient.SqlConnection
    Dim objadp As New SqlClient.SqlDataAdapter
    Dim objds As New DataSet
    Dim mycls As New sqlset
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The connection string is set and the connection opened only while it is closed, so later
        ' clicks reuse the open connection.
        If objcnn.State = ConnectionState.Closed Then
            objcnn.ConnectionString = mycls.SqlCnnTxt
            objcnn.Open()
        End If
        ' Fill appends rows, so the previous lookup is cleared before the next one.
        If objds.Tables("temp_u") IsNot Nothing Then
            objds.Tables("temp_u").Clear()
        End If
        objadp.SelectCommand = New SqlClient.SqlCommand("SELECT ID, UserName FROM b_users WHERE (((UserName)=@UserName)) ", objcnn)
        objadp.SelectCommand.Parameters.AddWithValue("@UserName", Me.txtUsername.Text.ToString.Trim)
        objadp.Fill(objds, "temp_u")
        If objds.Tables("temp_u").Rows.Count > 0 Then
            ' The stored ID is compared with IDto's output, not with the raw text typed in.
            If mycls.IDto(Me.txtID1.Text.ToString).Trim <> objds.Tables("temp_u").Rows(0).Item("id").ToString.Trim Then
                Me.ErrPro.SetError(Me.txtID1, "原密码不正确。")
                Me.txtID1.Focus()
                Exit Sub
            Else
                Me.ErrPro.SetError(Me.txtID1, "")
            End If
            ' The new-password entries are compared exactly as typed, without the Trim applied to
            ' the username.
            If Me.txtID2.Text.ToString <> Me.txtID3.Text.ToString Then
                Me.ErrPro.SetError(Me.txtID3, "两次输入的新密码不正确")
                Me.txtID2.Focus()
                Exit Sub
            End If
            objadp.UpdateCommand = New SqlClient.SqlCommand("UPDATE b_users SET ID = @ID WHERE (((UserName)=@UserName))", objcnn)
            ' The new value goes through the same IDto call used for the check above, so the next
            ' password change compares like with like.
            objadp.UpdateCommand.Parameters.AddWithValue("@ID", mycls.IDto(Me.txtID2.Text.ToString))
            objadp.UpdateCommand.Parameters.AddWithValue("@UserName", Me.txtUsername.Text.ToString.Trim)
            objadp.UpdateCommand.ExecuteNonQuery()
            MsgBox("保存完成......", vbInformation, "提示窗口")
            mycls.WriteSqlLog(Module1.SystemLoginName, Date.Now, "更改用户密码。")
        Else
            ' Reached when no b_users row matches the username.
            MsgBox("用户名不正确......", vbExclamation, "提示窗口")
        End If
    End Sub
End Class
