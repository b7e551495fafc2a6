' A Windows form for entering a new product record. On load it fills the unit and category combo
' boxes from b_dw and b_luibase. On save it checks the user's permission and requires all four
' fields, then rejects a duplicate code or name against a fresh copy of b_chanbase before
' inserting the row and writing a log entry. One connection, adapter and DataSet are shared by
' every database method: each closes the connection if open, resets its string and reopens it, and
' the connection then stays open until the form closes. Field problems are shown through ErrPro
' and cleared as fields are filled.
Imports System.Data.SqlClient
Public Class NewBase
    Private myCls As New sqlset

    Private objSqlcnn As New SqlConnection
    Private objSqlcmm As New SqlCommand
    Private objSqladp As New SqlDataAdapter
    ''' <summary>
    ''' Holds temp_chanbase, temp_luibase and temp_dw. The two combo boxes are bound directly to the
    ''' latter two tables, so clearing one empties its list until it is refilled.
    ''' </summary>
    Private objDs As New DataSet
    Private Sub NewBase_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the connection that the last load or save left open.
        objSqlcnn.Close()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The permission check comes first, and a refused user saves nothing. The notice goes
        ' through the main form only when its backing field already holds an instance, so no main
        ' form is created just to show it.
        If myCls.myReadUserSet(Module1.SystemLoginName, myQx.ChanBaseMang.NewChanBase.SystemStr.Trim) = False Then
            If My.Forms.m_Main Is Nothing = False Then
                My.Forms.Main.TimerStart("您没有［新建产品信息］的权限......")
            End If
            Exit Sub
        End If
        ' The checks run in order, so only the first empty field is flagged and focused. Because
        ' each value is trimmed, a field holding only spaces counts as empty.
        If txtNO.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtNO, "请输入产品编号......")
            txtNO.Focus()
        ElseIf txtName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtName, "请输入产品名称......")
            txtName.Focus()
        ElseIf cmbDw.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(cmbDw, "请选择或输入计量单位.......")
            cmbDw.Focus()
        ElseIf cmbLuiName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(cmbLuiName, "请选择所属类别......")
            cmbLuiName.Focus()
        Else
            Try
                ' Connection, query or insert failures surface here as a message box instead of
                ' propagating out of the click handler.
                mySaveData()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, "系统提示")
            End Try

        End If
    End Sub

    Private Sub mySaveData()
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select channo,chanName from b_chanbase", objSqlcnn)
        ' The table is cleared before Fill because Fill would otherwise add the new rows to those
        ' already cached from an earlier save.
        If objDs.Tables("temp_chanbase") Is Nothing = False Then
            objDs.Tables("temp_chanbase").Clear()
        End If
        objSqladp.Fill(objDs, "temp_chanbase")
        ' The duplicate test runs in memory with DataTable.Select. Single quotes are doubled so a
        ' code such as O'K yields the valid filter channo='O''K'. DataTable comparisons are
        ' case-insensitive by default, so "ab" matches "AB".
        If objDs.Tables("temp_chanbase").Select("channo='" + txtNO.Text.ToString.Trim.Replace("'", "''") + "'").Length > 0 Then
            ErrPro.SetError(txtNO, "此产品编号已存在，请重新输入.......")
            txtNO.Focus()
            Exit Sub
        ElseIf objDs.Tables("temp_chanbase").Select("channame='" + txtName.Text.ToString.Trim.Replace("'", "''") + "'").Length > 0 Then
            ErrPro.SetError(txtName, "此产品名称已存在，请重新输入.......")
            txtName.Focus()
            Exit Sub
        End If
        Dim strSQL As String = "insert into  b_chanbase(" + _
                                "channo,channame,dw,luiname" + _
        ") values(@channo,@channame,@dw,@luiname)"
        ' The insert is parameterized and uses the same trimmed values that passed validation.
        objSqladp.InsertCommand = New SqlCommand(strSQL, objSqlcnn)
        objSqladp.InsertCommand.Parameters.AddWithValue("@channo", txtNO.Text.ToString.Trim)
        objSqladp.InsertCommand.Parameters.AddWithValue("@channame", txtName.Text.ToString.Trim)
        objSqladp.InsertCommand.Parameters.AddWithValue("@dw", cmbDw.Text.ToString.Trim)
        ' SelectedValue is the bare LuiName column, not the display text. For example, a row shown
        ' as "Tools  ［01］" stores "Tools".
        objSqladp.InsertCommand.Parameters.AddWithValue("@luiname", cmbLuiName.SelectedValue.ToString.Trim)
        objSqladp.InsertCommand.ExecuteNonQuery()
        ' The log and the success message are reached only after ExecuteNonQuery returns; a failed
        ' insert skips both.
        myCls.WriteSqlLog(Module1.SystemLoginName, Date.Now, "新增产品［" + txtName.Text.ToString.Trim + "］")
        MsgBox("保存成功......", MsgBoxStyle.Information, "提示窗口")
    End Sub

    Private Sub txtNO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNO.TextChanged
        ' The text boxes revalidate on every edit, while the combo boxes below do so only on
        ' LostFocus.
        If txtNO.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtNO, "请输入产品编号......")
        Else
            ErrPro.SetError(txtNO, "")
        End If
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If txtName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtName, "请输入产品名称......")
        Else
            ErrPro.SetError(txtName, "")
        End If
    End Sub

    Private Sub cmbDw_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDw.LostFocus
        If cmbDw.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(cmbDw, "请选择或输入计量单位.......")
        Else
            ErrPro.SetError(cmbDw, "")
        End If
    End Sub

    Private Sub cmbLuiName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLuiName.LostFocus
        If cmbLuiName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(cmbLuiName, "请选择所属类别......")
        Else
            ErrPro.SetError(cmbLuiName, "")
        End If
    End Sub

    Private Sub mySetCmbLuiName()
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        ' The display text joins the trimmed name and code, so LuiName "Tools" and LuiNO "01" give
        ' "Tools  ［01］".
        Dim strSQL As String = "select rtrim(LuiName)+'  ［'+ rtrim(LuiNO)+'］'  as displayStr,LuiName from b_luibase"
        objSqladp.SelectCommand = New SqlCommand(strSQL, objSqlcnn)
        If objDs.Tables("temp_luibase") Is Nothing = False Then
            objDs.Tables("temp_luibase").Clear()
        End If
        objSqladp.Fill(objDs, "temp_luibase")
        ' Binding happens after Fill so the list shows the refreshed rows.
        cmbLuiName.DataSource = objDs.Tables("temp_luibase")
        cmbLuiName.DisplayMember = "displayStr"
        cmbLuiName.ValueMember = "luiName"
    End Sub

    Private Sub NewBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' An exception in the first loader skips the second, leaving the unit list unfilled.
            mySetCmbLuiName()
            mySetCmbDw()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "系统提示")
        End Try

    End Sub
    Private Sub mySetCmbDw()
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select dwName,rtrim(dwName)+'　［'+rtrim(dwNO)+'］' as displayStr from b_dw", objSqlcnn)
        If objDs.Tables("temp_dw") Is Nothing = False Then
            objDs.Tables("temp_dw").Clear()
        End If
        objSqladp.Fill(objDs, "temp_dw")
        cmbDw.DataSource = objDs.Tables("temp_dw")
        ' DisplayMember and ValueMember are both dwName, so the list shows plain unit names, and
        ' cmbDw.Text, which the save stores, equals a stored unit name.
        cmbDw.DisplayMember = "dwName"

        cmbDw.ValueMember = "dwName"
    End Sub

    Private Sub 设置计量单位DToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 设置计量单位DToolStripMenuItem.Click
        dw.ShowDialog()
        ' The list is reloaded after the modal dialog closes so any units added there appear.
        mySetCmbDw()
    End Sub

    Private Sub 产品类别设置LToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 产品类别设置LToolStripMenuItem.Click
        LuiBase.ShowDialog()
        ' The category list is reloaded the same way after its dialog closes.
        mySetCmbLuiName()
    End Sub

    Private Sub txtNO_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNO.MouseEnter
        ToolTip.SetToolTip(txtNO, "双击此输入框可以自动生成产品编号......")
    End Sub

    Private Sub cmbDw_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDw.MouseEnter
        ToolTip.SetToolTip(cmbDw, "右击此选项框，在弹出的快捷菜单中选择［计量单位设置］可新增计量单位......")
    End Sub

    Private Sub cmbLuiName_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLuiName.MouseEnter
        ToolTip.SetToolTip(cmbLuiName, "右击此选项框，在弹出的快捷菜单中选择［产品类别设置］可新增产品类别......")
    End Sub

    Private Sub txtNO_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNO.DoubleClick
        ' Takes the largest all-digit channo as an integer; codes with other characters are skipped.
        txtNO.Text = myCls.myGetNO("select max(cast(channo as int)) as ltdno from b_chanbase where rtrim(ltrim(channo)) not like '%[^0-9]%'", Module1.baseNolong)
    End Sub
End Class
