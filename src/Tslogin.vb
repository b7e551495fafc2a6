' Login form: on load it closes the start screen and fills the department list from b_bm, adding
' one sample department if the table is empty. Picking a department, or leaving its combo, reloads
' that department's users, always led by "admin". Login finds the user by name and compares the
' stored ID column with mycls.IDto of the typed text. On a match it saves the department name and
' number and the login name in shared variables, writes a log entry, hides this form and shows
' Main. Every method reuses the same connection, adapter and DataSet, reopening the connection
' with mycls.SqlCnnTxt each time.
Imports System.Data.SqlClient
Public Class login
    Dim mycls As New sqlset
    Dim objSqlcnn As New SqlConnection    '数据库的连接对象
    Dim objSqlcmm As New SqlCommand       '数据库指令集合
    Dim objSqladp As New SqlDataAdapter   '数据行集合
    ''' <summary>
    ''' Holds the named tables temp_bm, temp_user and temp_bmm; each is cleared before refilling
    ''' because Fill adds rows to an existing table.
    ''' </summary>
    Dim objDs As New DataSet              '数据集

    Private Sub login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not StartScreen Is Nothing Then
            StartScreen.Close()
        End If
        setCmbBM()
        ' List-only style means the user name can only be one of the items loaded by setUserName.
        cmbUserName.DropDownStyle = ComboBoxStyle.DropDownList
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        End
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        mycls.MyHelp()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' "F" is the current culture's full date and long time pattern.
        lb4.Text = "当前系统的时间为：" + vbCr + vbCr + Date.Now.ToString("F")
    End Sub
    Private Sub setCmbBM()
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt

        objSqlcnn.Open()

        If Not objDs.Tables("temp_bm") Is Nothing Then
            objDs.Tables("temp_bm").Clear()
        End If
        objSqladp.SelectCommand = New SqlCommand("select bmname from b_bm", objSqlcnn)
        objSqladp.Fill(objDs, "temp_bm")

        ' After the sample row is inserted, the recursive call reads one row, so it does not
        ' recurse again; both the inner and outer calls then bind the combo.
        If objDs.Tables("temp_bm").Rows.Count = 0 Then
            objSqladp.InsertCommand = New SqlCommand("insert into b_bm (bmno,bmname) values ('01','示例软件开发部')", objSqlcnn)
            objSqladp.InsertCommand.ExecuteNonQuery()
            setCmbBM()
        End If

        cmbBM.DataSource = objDs.Tables("temp_bm")
        cmbBM.DisplayMember = "bmname"
        cmbBM.ValueMember = "bmname"
        cmbBM.DropDownStyle = ComboBoxStyle.DropDownList
    End Sub
    Private Sub setUserName()
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt

        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select username from b_users where bmname=@bmname", objSqlcnn)
        ' Filters users by the department text shown in the combo, trimmed.
        objSqladp.SelectCommand.Parameters.AddWithValue("@bmname", cmbBM.Text.ToString.Trim)

        If Not objDs.Tables("temp_user") Is Nothing Then
            objDs.Tables("temp_user").Clear()
        End If
        objSqladp.Fill(objDs, "temp_user")
        cmbUserName.Items.Clear()
        ' "admin" is added before the query rows whatever the department, so a department user
        ' also named admin would be listed twice.
        cmbUserName.Items.Add("admin")
        Dim dr As DataRow
        For Each dr In objDs.Tables("temp_user").Rows
            cmbUserName.Items.Add(dr("username").ToString.Trim)
        Next
        cmbUserName.Text = "admin"
    End Sub
    Private Sub cmbBM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBM.LostFocus
        setUserName()
    End Sub
    Private Sub cmbBM_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBM.SelectionChangeCommitted
        setUserName()
    End Sub
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        Try

        objSqladp.SelectCommand = New SqlCommand("select * from b_users where username=@username", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@username", cmbUserName.Text.ToString.Trim)

        If Not objDs.Tables("temp_user") Is Nothing Then
            objDs.Tables("temp_user").Clear()
        End If

        objSqladp.Fill(objDs, "temp_user")
        ' AndAlso guards Rows(0); an unknown user name yields zero rows and gets the same
        ' wrong-password message and log entry as a bad password.
        If objDs.Tables("temp_user").Rows.Count > 0 AndAlso mycls.IDto(txtID.Text.ToString).Trim = objDs.Tables("temp_user").Rows(0)("ID").ToString.Trim Then
            ' SelectedValue is the department name because ValueMember is bmname.
            SystemBM = cmbBM.SelectedValue.ToString.Trim
            '读取该部门的部门编号，储存在系统变量中
            If Not objDs.Tables("temp_bmm") Is Nothing Then
                objDs.Tables("temp_bmm").Clear()
            End If
            objSqladp.SelectCommand = New SqlCommand("select * from b_bm where BmName=@bmname", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@bmname", SystemBM)
            objSqladp.Fill(objDs, "temp_bmm")
            ' Takes BmNo from the first b_bm row with that department name.
            SystemBMNO = objDs.Tables("temp_bmm").Rows(0)("BmNo").ToString.Trim
            SystemLoginName = objDs.Tables("temp_user").Rows(0)("username").ToString.Trim
            mycls.WriteSqlLog(SystemLoginName, DateTime.Now, "成功登录本系统，用户所属的部门是［" + cmbBM.Text.ToString.Trim + "］")
            errpro.SetError(txtID, "")
            Me.Hide()
            Main.Show()
        Else
            errpro.SetError(txtID, "输入的密码不正确......" + vbCr + "请重新输入。")
            mycls.WriteSqlLog(cmbUserName.Text.ToString.Trim, DateTime.Now, "尝试登录本系统，由于密码不对，系统拒绝登入。用户尝试登录时所用的部门身份是［" + cmbBM.Text.ToString.Trim + "］")
            txtID.Focus()
            Exit Sub
        End If
        Finally
            ' Runs on both paths, including after Exit Sub and after Main is shown.
            objSqlcnn.Close()
        End Try
    End Sub
    Private Sub txtID_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtID.GotFocus
        ToolTip.SetToolTip(txtID, "密码区分大小写，请注意大小写锁定键：CapsLock　。")
    End Sub

    Private Sub txtID_TextChanged(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles txtID.TextChanged
        ' Any typing clears the wrong-password marker set by a failed login.
        errpro.SetError(txtID, "")
    End Sub
End Class
