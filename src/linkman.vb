' A Windows form that adds a contact person for a company customer to the b_LinkMan table.
' Clicking Save checks the user's permission and the required fields. SaveLinkman then rejects a
' contact number that already exists and asks before saving a duplicate name, and writeSql inserts
' the row, writes a log entry and clears the per-contact fields. The company number and company
' name boxes look each other up in b_ltd when they lose focus, which keeps ParentNo paired with
' the name shown. All handlers share one connection, adapter and DataSet held in form fields, and
' the connection is disposed when the form closes.
Imports System.Data
Imports System.Data.SqlClient

Public Class linkman
    ''' <summary>
    ''' Holds both the "b_LinkMan" and "temp_ltd" result tables. Fill appends to an existing table
    ''' and the row counts serve as existence tests, so a table must be cleared before each refill.
    ''' </summary>
    Dim objDs As New DataSet
    Dim myCls As New sqlset
    Dim cnnTxt As String = myCls.SqlCnnTxt
    Dim objSqlCnn As New SqlConnection
    Dim objSqlAdp As New SqlDataAdapter
    Dim objSqlCmm As New SqlCommand

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub linkman_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        objSqlCnn.Dispose()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' When the permission check fails, the message goes through the main form's timer only if
        ' that form instance exists; otherwise the click does nothing at all. After that, the
        ' ElseIf chain stops at the first empty required field and moves focus to it.
        If myCls.myReadUserSet(SystemLoginName, myQx.CustMang.NewLtdCustLinkMan.SystemStr.Trim()) = False Then
            If (Not My.Forms.m_Main Is Nothing) Then
                Main.TimerStart("您没有［新建公司客户联系人］的权限......")
                Exit Sub
            End If
        ElseIf txtLtdNo.Text.ToString.Trim = String.Empty Then
            MsgBox("请选择公司编号......", MsgBoxStyle.Information, "提示窗口") : txtLtdNo.Focus()
        ElseIf txtLtdName.Text.ToString.Trim = String.Empty Then
            MsgBox("请选择公司名称......", MsgBoxStyle.Information, "提示窗口") : txtLtdName.Focus()
        ElseIf txtLinkmanNo.Text.ToString.Trim = String.Empty Then
            MsgBox("请输入联系人编号......", MsgBoxStyle.Information, "提示窗口") : txtLinkmanNo.Focus()
        ElseIf txtLinkmanName.Text.ToString.Trim = String.Empty Then
            MsgBox("请输入联系人名称.......", MsgBoxStyle.Information, "提示窗口") : txtLinkmanName.Focus()
        ElseIf cmbZhiwu.Text.ToString.Trim = String.Empty Then
            MsgBox("请选择一个职务......", MsgBoxStyle.Information, "提示窗口") : cmbZhiwu.Focus()
        ElseIf cmbBM.Text.ToString.Trim = String.Empty Then
            MsgBox("请选择一个部门......", MsgBoxStyle.Information, "提示窗口") : cmbBM.Focus()
        ElseIf txtTel1.Text.ToString.Trim = String.Empty Then
            MsgBox("请输入一个电话......", MsgBoxStyle.Information, "提示窗口") : txtTel1.Focus()
        Else
            ' Any exception from the lookups, the insert or the log call is reported as a message
            ' box and is not rethrown.
            Try
                SaveLinkman()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, "提示窗口")
            End Try
        End If
    End Sub

    Private Sub SaveLinkman()
        ' The connection is closed first because SqlConnection will not accept a new
        ' ConnectionString while it is open.
        If objSqlCnn.State = ConnectionState.Open Then objSqlCnn.Close()
        objSqlCnn.ConnectionString = cnnTxt
        objSqlAdp.SelectCommand = New SqlCommand("select LinkManNo from b_LinkMan  where LinkManNo=@LinkManNo", objSqlCnn)
        objSqlAdp.SelectCommand.Parameters.AddWithValue("@LinkManNo", txtLinkmanNo.Text.ToString.Trim)
        objSqlCnn.Open()
        ' Without this Clear, rows left from an earlier check would keep Rows.Count above zero and
        ' report a duplicate that does not exist.
        If Not objDs.Tables("b_LinkMan") Is Nothing Then objDs.Tables("b_LinkMan").Clear()
        objSqlAdp.Fill(objDs, "b_LinkMan")
        ' A contact number must be unique, so any match ends the save with no insert.
        If objDs.Tables("b_LinkMan").Rows.Count > 0 Then
            MsgBox("此联系人编号已存在......", MsgBoxStyle.Information, "提示窗口")
            txtLinkmanNo.Focus()
        Else
            ' A matching name only triggers a warning. The default button is Button2 (No), so
            ' pressing Enter cancels the save.
            objSqlAdp.SelectCommand = New SqlCommand("select LinkMan from b_LinkMan where LinkMan=@LinkMan", objSqlCnn)
            objSqlAdp.SelectCommand.Parameters.AddWithValue("@LinkMan", txtLinkmanName.Text.ToString.Trim)
            If Not objDs.Tables("b_LinkMan") Is Nothing Then objDs.Tables("b_LinkMan").Clear()
            ' The connection is normally still open from the first query; this check is only a
            ' guard.
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlAdp.Fill(objDs, "b_LinkMan")
            If objDs.Tables("b_LinkMan").Rows.Count > 0 Then
                If MessageBox.Show("此联系人已存在,存在重名，要继续保存吗？", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    txtLinkmanName.Focus()
                Else
                    writeSql()
                End If
            Else
                writeSql()
            End If
        End If
        ' This runs on every normal path, including after writeSql. If an exception is thrown, it
        ' is skipped and the connection stays open until the next handler closes it.
        objSqlCnn.Close()

    End Sub

    Private Sub writeSql()
        Dim StrDate As String
        Dim strSql As String
        Dim DateTimes As DateTime

        ' Both branches build the same timestamp and differ only in the Remind text. The string
        ' "yyyy-MM-dd 9:00" is converted implicitly to DateTime, so the picker's time of day is
        ' replaced by 9:00.
        If chkBirthday.Checked = True Then
            StrDate = "提醒"
            DateTimes = dtpBirthday.Value.ToString("yyyy-MM-dd") & " " & "9:00"
        Else
            StrDate = "忽略"
            DateTimes = dtpBirthday.Value.ToString("yyyy-MM-dd") & " " & "9:00"
        End If
        ' ParentNo receives the company number, which links the contact to the b_ltd row chosen in
        ' txtLtdNo.
        strSql = "insert into b_LinkMan (LinkManNo,LinkMan,ZhiWu,Bm,Tel1,Tel2,Fax1,Fax2,Mobile,Mail,MyLike,Birthday,Remind,ParentNo) values (" & _
        "@LinkManNo,@LinkMan,@ZhiWu,@Bm,@Tel1,@Tel2,@Fax1,@Fax2,@Mobile,@Mail,@MyLike,@Birthday,@Remind,@ParentNo)"

        objSqlAdp.InsertCommand = New SqlCommand(strSql, objSqlCnn)
        With objSqlAdp.InsertCommand.Parameters
            .AddWithValue("@LinkManNo", txtLinkmanNo.Text.ToString.Trim)
            .AddWithValue("@LinkMan", txtLinkmanName.Text.ToString.Trim)
            .AddWithValue("@ZhiWu", cmbZhiwu.Text.ToString.Trim)
            .AddWithValue("@Bm", cmbBM.Text.ToString.Trim)
            .AddWithValue("@Tel1", txtTel1.Text.ToString.Trim)
            .AddWithValue("@Tel2", txtTel2.Text.ToString.Trim)
            .AddWithValue("@Fax1", txtFax1.Text.ToString.Trim)
            .AddWithValue("@Fax2", txtFax2.Text.ToString.Trim)
            .AddWithValue("@Mobile", txtMobile.Text.ToString.Trim)
            .AddWithValue("@Mail", txtMail.Text.ToString.Trim)
            .AddWithValue("@MyLike", txtLike.Text.ToString.Trim)
            .AddWithValue("@Birthday", DateTimes)
            .AddWithValue("@Remind", StrDate)
            .AddWithValue("@ParentNo", txtLtdNo.Text.ToString.Trim)
        End With

        If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
        ' The insert runs directly on the command rather than through adapter Update, so objDs is
        ' not changed.
        objSqlAdp.InsertCommand.ExecuteNonQuery()

        MsgBox("保存完成......", MsgBoxStyle.Information, "提示窗口")
        ' The log text uses the company name box, not the number stored in ParentNo.
        myCls.WriteSqlLog(SystemLoginName, System.DateTime.Now, "新增联系人［" & txtLtdName.Text.ToString.Trim & "］中的［" & txtLinkmanName.Text.ToString.Trim & "］")
        ' Only the per-contact fields are cleared. The company, position and department boxes keep
        ' their values, so several contacts of the same company can be entered one after another.
        ' The birthday picker also keeps its value; only the reminder box is unchecked.
        txtLinkmanNo.Text = String.Empty
        txtLinkmanName.Text = String.Empty
        txtTel1.Text = String.Empty
        txtTel2.Text = String.Empty
        txtFax1.Text = String.Empty
        txtFax2.Text = String.Empty
        txtMobile.Text = String.Empty
        txtMail.Text = String.Empty
        chkBirthday.Checked = False
        txtLike.Text = String.Empty
    End Sub

    Private Sub txtLike_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLike.GotFocus
        ' With AcceptButton removed while txtLike has focus, Enter in that box does not trigger
        ' Save. It is restored when focus leaves.
        Me.AcceptButton = Nothing
    End Sub

    Private Sub txtLike_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLike.LostFocus
        Me.AcceptButton = Me.btnSave
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        myCls.MyHelp()
    End Sub

    Private Sub txtLtdNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLtdNo.LostFocus
        If objSqlCnn.State = ConnectionState.Open Then objSqlCnn.Close()
        objSqlCnn.ConnectionString = myCls.SqlCnnTxt

        ' Unlike the company-name handler, this clears every table in objDs, including the
        ' b_LinkMan result.
        If Not objDs.Tables("temp_ltd") Is Nothing Then objDs.Tables.Clear()

        objSqlCnn.Open()
        objSqlAdp.SelectCommand = New SqlCommand("select ltdno,ltdname from b_ltd where ltdno=@ltdno", objSqlCnn)
        objSqlAdp.SelectCommand.Parameters.AddWithValue("@ltdno", txtLtdNo.Text.ToString.Trim)
        objSqlAdp.Fill(objDs, "temp_ltd")
        objSqlCnn.Close()

        ' When there is no match, an error icon is shown and the name is blanked so a stale name
        ' cannot be saved. A match fills the name from the first row and clears the error icons on
        ' both boxes.
        If objDs.Tables("temp_ltd").Rows.Count = 0 Then
            ErrPro.SetError(txtLtdNo, "没有此公司编号，请重新输入......")
            txtLtdName.Text = ""
        Else
            txtLtdName.Text = objDs.Tables("temp_ltd").Rows(0).Item("ltdname").ToString.Trim
            ErrPro.SetError(txtLtdNo, "")
            ErrPro.SetError(txtLtdName, "")
        End If


    End Sub

    Private Sub txtLtdName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLtdName.LostFocus
        If objSqlCnn.State = ConnectionState.Open Then objSqlCnn.Close()
        objSqlCnn.ConnectionString = myCls.SqlCnnTxt

        ' Only temp_ltd is cleared here, which is enough because the company-number handler drops
        ' the whole collection.
        If Not objDs.Tables("temp_ltd") Is Nothing Then objDs.Tables("temp_ltd").Clear()

        objSqlCnn.Open()
        objSqlAdp.SelectCommand = New SqlCommand("select ltdno,ltdname from b_ltd where ltdname=@ltdname", objSqlCnn)
        objSqlAdp.SelectCommand.Parameters.AddWithValue("@ltdname", txtLtdName.Text.ToString.Trim)
        objSqlAdp.Fill(objDs, "temp_ltd")
        objSqlCnn.Close()

        If objDs.Tables("temp_ltd").Rows.Count = 0 Then
            ErrPro.SetError(txtLtdName, "此公司名称不存在，请重新输入......")
            txtLtdNo.Text = ""
        Else
            ' If several companies share the name, the number from the first returned row is used.
            txtLtdNo.Text = objDs.Tables("temp_ltd").Rows(0).Item("ltdno").ToString.Trim
            ErrPro.SetError(txtLtdName, "")
            ErrPro.SetError(txtLtdNo, "")
        End If


    End Sub

    Private Sub linkman_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When the customer management form exists, its selected grid row pre-fills the company.
        ' Cells 2 and 3 are read as the company number and name, so changing that grid's column
        ' order would change what lands here.
        If Not My.Forms.m_custMang Is Nothing Then
            If custMang.dtgView.SelectedRows.Count > 0 Then
                txtLtdNo.Text = custMang.dtgView.SelectedRows(0).Cells(2).Value.ToString.Trim
                txtLtdName.Text = custMang.dtgView.SelectedRows(0).Cells(3).Value.ToString.Trim
            End If
        End If
    End Sub

    Private Sub txtLinkmanNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLinkmanNo.DoubleClick
        ' The query considers only contact numbers made entirely of digits, since the pattern
        ' '%[^0-9]%' excludes any value containing another character. It then passes the maximum
        ' of their str() form, together with linkmanNoLong, to myGetNO, which returns the
        ' suggested number.
        txtLinkmanNo.Text = myCls.myGetNO("select max(str(linkmanno)) as ltdno from b_linkman where rtrim(ltrim(linkmanno)) not like '%[^0-9]%'", linkmanNoLong)
    End Sub

    Private Sub txtLinkmanNo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLinkmanNo.MouseHover
        ToolTip.SetToolTip(txtLinkmanNo, "双击此输入框，可以自动生成一个联系人编号......")
    End Sub

    Private Sub txtLtdNo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLtdNo.MouseHover
        ToolTip.SetToolTip(txtLtdNo, "点击右键选择［选择父客户］，可以搜索父客户...")
    End Sub

    Private Sub 选择父客户ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 选择父客户ToolStripMenuItem.Click
        ' The selection dialog is limited to the single "公司客户" entry and shown modally. A closed
        ' dialog is only hidden, so it is disposed: the next caller gets both kinds again.
        selecust.cmblui.Items.Clear()
        selecust.cmblui.Items.Add("公司客户") : selecust.cmblui.Text = "公司客户"
        selecust.ShowDialog()
        selecust.Dispose()
    End Sub
End Class
