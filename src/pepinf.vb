''' <summary>
''' Adds one person record to the b_yewu table from a data-entry form. On load, my_setCmbBm fills
''' the department combo from b_bm. On save, btnSave_Click checks the user's permission and that
''' number, name, post and department are non-blank, then my_SaveData refuses a number or name
''' already in b_yewu before inserting. The database methods share one connection, adapter and
''' DataSet held in fields, and each method reopens the connection with mycls.SqlCnnTxt. The
''' TextChanged handlers set or clear ErrPro messages as fields are edited.
''' </summary>
Public Class pepinf

    Private mycls As New sqlset()
    Private objSqlcnn As New SqlClient.SqlConnection()
    Private objSqlcmm As New SqlClient.SqlCommand()
    Private objSqladp As New SqlClient.SqlDataAdapter()
    Private objDs As New DataSet()

    Private Sub my_SaveData()

        ' A connection left open is closed first because SqlConnection only accepts a new
        ' ConnectionString while closed.
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select * from b_yewu", objSqlcnn)
        objSqlcnn.Open()
        Try
        ' Fill adds rows into an existing table, and no primary key is set here, so the old copy
        ' is emptied first; otherwise each save would stack another full copy of b_yewu.
        If objDs.Tables("temp_yewu") Is Nothing = False Then
            objDs.Tables("temp_yewu").Clear()
        End If
        objSqladp.Fill(objDs, "temp_yewu")
        ' The duplicate checks run in memory over the filled table, number first and then name,
        ' and either one blocks the insert. Single quotes are doubled so the DataTable filter
        ' literal stays intact: O'Neil becomes 'O''Neil'.
        If objDs.Tables("temp_yewu").Select("ywno='" & Me.txtNo.Text.ToString.Trim.Replace("'", "''") & "'").Length = 0 Then
            If objDs.Tables("temp_yewu").Select("ywName='" & Me.txtName.Text.ToString.Trim.Replace("'", "''") & "'").Length = 0 Then
                Dim sSql As String
                Dim strxb As String
                ' 男 is stored only when rdiBoy is checked; any other state, including neither
                ' button checked, saves 女.
                If rdiBoy.Checked = True Then
                    strxb = "男"
                Else
                    strxb = "女"
                End If
                sSql = "insert into b_yewu (ywNo,ywName,Xb,zhiwu,bmName,tel) " & _
                            "values (@ywNo,@ywName,@Xb,@zhiwu,@bmName,@tel)"
                ' The insert runs directly on the still-open connection instead of through the
                ' adapter's Update, so objDs does not gain the new row. Values are passed as
                ' parameters, so no quote doubling is applied to them.
                objSqladp.InsertCommand = New SqlClient.SqlCommand(sSql, objSqlcnn)
                objSqladp.InsertCommand.Parameters.AddWithValue("@ywNo", Me.txtNo.Text.ToString.Trim)
                objSqladp.InsertCommand.Parameters.AddWithValue("@ywName", Me.txtName.Text.ToString.Trim)
                objSqladp.InsertCommand.Parameters.AddWithValue("@Xb", strxb)
                objSqladp.InsertCommand.Parameters.AddWithValue("@zhiwu", Me.cmbZhiwu.Text.ToString.Trim)
                objSqladp.InsertCommand.Parameters.AddWithValue("@bmName", Me.cmbBm.Text.ToString.Trim)
                objSqladp.InsertCommand.Parameters.AddWithValue("@tel", Me.mskTel.Text.ToString.Trim)
                objSqladp.InsertCommand.ExecuteNonQuery()
                ' The log entry and message are reached only after ExecuteNonQuery returns. An
                ' exception there passes through Finally, which closes the connection, and then
                ' reaches the Catch in btnSave_Click.
                Call mycls.WriteSqlLog(SystemLoginName, Date.Now, "新增人员［" & Me.txtName.Text.ToString.Trim & "］")
                MsgBox("保存完成......", vbInformation, "提示窗口")
            Else
                ErrPro.SetError(Me.txtName, "此姓名已存在，请重新输入......")
                Me.txtName.Focus()
            End If
        Else
            ErrPro.SetError(Me.txtNo, "此编号已存在，请重新输入......")
            Me.txtNo.Focus()
        End If
        Finally
            If objSqlcnn.State = ConnectionState.Open Then
                objSqlcnn.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Loads every b_bm row into temp_bm and binds it to cmbBm, with bmname used as both the shown
    ''' text and the value. It clears temp_bm before each Fill, for the same reason as my_SaveData.
    ''' </summary>
    Private Sub my_setCmbBm()

        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select * from b_bm", objSqlcnn)
        objSqlcnn.Open()
        If objDs.Tables("temp_bm") Is Nothing = False Then
            objDs.Tables("temp_bm").Clear()
        End If
        objSqladp.Fill(objDs, "temp_bm")
        Me.cmbBm.DataSource = objDs.Tables("temp_bm")
        Me.cmbBm.DisplayMember = "bmname"
        Me.cmbBm.ValueMember = "bmname"
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Call mycls.MyHelp()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' A refused permission is reported through Main.TimerStart only when the m_Main default
        ' instance exists, but the save stops either way.
        If mycls.myReadUserSet(SystemLoginName, myQx.YeWuMang.NewYeWu.SystemStr.Trim) = False Then
            If My.Forms.m_Main Is Nothing = False Then
                Main.TimerStart("您没有［新建业务员／销售员］的权限......")
            End If
            Exit Sub
        End If

        ' Fields are checked in screen order. The first blank field gets its message and focus and
        ' ends the click, so each click adds at most one new message.
        If Me.txtNo.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(Me.txtNo, "此项不完整，请输入编号......")
            Me.txtNo.Focus()
            Exit Sub
        End If
        If Me.txtName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(Me.txtName, "此项不完整，请输入姓名......")
            Me.txtName.Focus()
            Exit Sub
        End If
        If Me.cmbZhiwu.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(Me.cmbZhiwu, "此项不完整，请选择或输入一个职务......")
            Me.cmbZhiwu.Focus()
            Exit Sub
        End If
        If Me.cmbBm.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(Me.cmbBm, "此项不完整，请选择一个所属部门......")
            Me.cmbBm.Focus()
            Exit Sub
        End If

        ' Database failures from my_SaveData appear as a message box. The browse grid is refreshed
        ' whenever its form instance exists, even after a duplicate stopped the insert.
        Try
            Call my_SaveData()
            If My.Forms.m_yewubrow Is Nothing = False Then
                yewubrow.mySetDtgView()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation + vbOKOnly, "系统提示")
        End Try
    End Sub

    Private Sub txtNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNo.DoubleClick
        ' The query takes the largest ywno among rows whose trimmed value has no non-digit
        ' character, so 0012 counts as 12 and A01 is skipped. The result and popNoLong go to
        ' myGetNO, and its return replaces the box text.
        Me.txtNo.Text = mycls.myGetNO("select max(cast(ywno as int)) as ltdno from b_yewu where rtrim(ltrim(ywno)) not like '%[^0-9]%'", popNoLong)
    End Sub

    Private Sub txtNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNo.TextChanged
        ' Blank text restores the missing-number message. Any other text passes an empty message,
        ' replacing the warning left by a failed save.
        If Me.txtNo.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(Me.txtNo, "此项不完整，请输入编号......")
            Exit Sub
        Else
            ErrPro.SetError(Me.txtNo, "")
        End If
    End Sub

    Private Sub pepinf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Departments are loaded at startup because a save needs a department in cmbBm.
        Call my_setCmbBm()
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If Me.txtName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(Me.txtName, "此项不完整，请重新输入......")
            Exit Sub
        Else
            ErrPro.SetError(Me.txtName, "")
        End If
    End Sub

    Private Sub cmbBm_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBm.TextChanged
        If Me.cmbBm.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(Me.cmbBm, "请选择一个部门......")
            Exit Sub
        Else
            ErrPro.SetError(Me.cmbBm, "")
        End If
    End Sub

    Private Sub cmbZhiwu_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbZhiwu.TextChanged
        If Me.cmbZhiwu.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(Me.cmbZhiwu, "请选择或输入一个职务......")
            Exit Sub
        Else
            ErrPro.SetError(Me.cmbZhiwu, "")
        End If
    End Sub

    Private Sub txtNo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNo.MouseEnter
        ' The hint points to the number generation in txtNo_DoubleClick.
        ToolTip.SetToolTip(Me.txtNo, "双击此输入框可以自动生成编号.......")
    End Sub

End Class
