' Maintains the list of customer categories (table b_lui) on a form: adding a new number/name
' pair, listing all names, and deleting a selected name. Each action first asks sqlset whether the
' logged-in user holds the matching permission. Saving rejects a number or name that already
' exists, and deleting is refused while any row in b_ltd or b_individual still uses that category
' name. All handlers share one connection, adapter and dataset. Each one closes the connection,
' resets its string, works, and closes it again.
Imports System.Data.SqlClient
Public Class CustLui

    ''' <summary>
    ''' The connection, adapter and dataset below are shared by every handler, so each handler
    ''' replaces the adapter's commands rather than reusing parameters from an earlier call.
    ''' </summary>
    Private objSqlCnn As New SqlConnection

    Private objSqlCmm As New SqlCommand
    Private objSqlAdp As New SqlDataAdapter
    Private objDs As New DataSet

    Private myclssqlset As New sqlset
    ''' <summary>
    ''' The connection string is read once, when the form is built; myFindCustLui reads SqlCnnTxt
    ''' again instead of using this copy.
    ''' </summary>
    Private cnnString As String = myclssqlset.SqlCnnTxt


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The user name and the permission string for creating a category are passed to
        ' myReadUserSet; a False result means the user lacks that right.
        If myclssqlset.myReadUserSet(SystemLoginName, myQx.CustMang.NewCustLui.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［新建客户类型］的权限.......")
                Exit Sub
            End If
        Else
            If Me.txtLuiNo.Text.ToString.Trim = String.Empty Then
                MsgBox("请输入类别编号......", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示窗口")
                Me.txtLuiNo.Focus()
                Exit Sub
            End If
            If Me.txtLuiName.Text.ToString.Trim = String.Empty Then
                MsgBox("请输入类别名称......", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示窗口")
                Me.txtLuiName.Focus()
                Exit Sub
            End If
            ' ADO.NET refuses a ConnectionString change on an open connection, so the connection
            ' is closed before the string is set.
            If objSqlCnn.State = ConnectionState.Open Then objSqlCnn.Close()
            objSqlCnn.ConnectionString = Me.cnnString
            objSqlAdp.SelectCommand = New SqlCommand("select * from b_lui where LuiNo=@LuiNo", objSqlCnn)
            objSqlAdp.SelectCommand.Parameters.AddWithValue("@LuiNo", Me.txtLuiNo.Text.ToString.Trim)
            ' Fill appends rows to an existing table of the same name, so the tables are dropped
            ' first; otherwise rows from an earlier save would make a new entry look like a
            ' duplicate.
            objDs.Tables.Clear()
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlAdp.Fill(objDs, "LuiNo")

            ' The second lookup reuses the open connection and fills a separate table, so both
            ' results can be tested after the connection is closed.
            objSqlAdp.SelectCommand = New SqlCommand("select * from b_lui where LuiName=@LuiName", objSqlCnn)
            objSqlAdp.SelectCommand.Parameters.AddWithValue("@LuiName", Me.txtLuiName.Text.ToString.Trim)
            objSqlAdp.Fill(objDs, "LuiName")
            If objSqlCnn.State = ConnectionState.Open Then objSqlCnn.Close()
            ' The number is tested before the name, so when both already exist only the number
            ' message appears.
            If objDs.Tables("LuiNo").Rows.Count > 0 Then
                MsgBox("此类别编号已存在......", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示窗口")
                Me.txtLuiNo.Focus()
                Exit Sub
            ElseIf objDs.Tables("LuiName").Rows.Count > 0 Then
                MsgBox("此类别名称已存在......", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示窗口")
                Me.txtLuiName.Focus()
                Exit Sub
            Else
                ' The values stored are the same trimmed strings the checks used, so an entry
                ' typed as " A01 " is checked and saved as "A01".
                objSqlAdp.InsertCommand = New SqlCommand("insert into b_lui (LuiNo,LuiName) values (@LuiNo,@LuiName)", objSqlCnn)
                objSqlAdp.InsertCommand.Parameters.AddWithValue("@LuiNo", Me.txtLuiNo.Text.ToString.Trim)
                objSqlAdp.InsertCommand.Parameters.AddWithValue("@LuiName", Me.txtLuiName.Text.ToString.Trim)
                If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
                objSqlAdp.InsertCommand.ExecuteNonQuery()
                myclssqlset.WriteSqlLog(SystemLoginName, Date.Now, "新建客户类别［" & Me.txtLuiName.Text.ToString.Trim & "］")
            End If

            ' The list is reloaded from the database so the new name appears in it.
            Me.txtLuiNo.Text = String.Empty
            Me.txtLuiName.Text = String.Empty
            Me.setList()
            MsgBox("保存完成......", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示窗口")
            Me.txtLuiNo.Focus()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

    End Sub

    Private Sub CustLui_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.setList()
    End Sub

    ''' <summary>
    ''' Fills ListBox1 with every LuiName in b_lui. The table is removed again afterwards, so the
    ''' dataset is left empty for later fills.
    ''' </summary>
    Private Sub setList()
        If objSqlCnn.State = ConnectionState.Open Then objSqlCnn.Close()
        objSqlCnn.ConnectionString = Me.cnnString
        objSqlAdp.SelectCommand = New SqlCommand("select * from b_lui", objSqlCnn)
        objSqlCnn.Open()
        objDs.Tables.Clear()
        objSqlAdp.Fill(objDs, "b_lui")
        ' The list is cleared and refilled only when the query returns at least one row.
        If objDs.Tables("b_lui").Rows.Count > 0 Then
            Me.ListBox1.Items.Clear()
            Dim objDataRow As DataRow

            For Each objDataRow In objDs.Tables("b_lui").Rows
                Me.ListBox1.Items.Add(objDataRow("LuiName").ToString.Trim)
            Next
        End If
        objDs.Tables.Clear()
        If objSqlCnn.State = ConnectionState.Open Then objSqlCnn.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If myclssqlset.myReadUserSet(SystemLoginName, myQx.CustMang.DelCustLui.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［删除客户类型］的权限......")
                Exit Sub
            End If
        ElseIf Me.ListBox1.SelectedItems.Count > 0 Then
            ' The list holds only names, so the category is identified by its trimmed name.
            Dim mys As String = Me.ListBox1.SelectedItem.ToString.Trim
            ' myFindCustLui shows its own message when the name is in use, so this handler just
            ' stops.
            If Me.myFindCustLui(mys) = True Then
                Exit Sub
            End If
            ' Button2 is the default, so pressing Enter on the prompt answers No and nothing is
            ' deleted.
            If MessageBox.Show("确定要删除客户类别：" & vbCr & vbCr & mys, "提示窗口", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                If objSqlCnn.State = ConnectionState.Open Then objSqlCnn.Close()
                objSqlCnn.ConnectionString = Me.cnnString
                ' Deleting by name is enough to pick one row because saving refuses duplicate
                ' names.
                objSqlAdp.DeleteCommand = New System.Data.SqlClient.SqlCommand("delete from  b_lui where LuiName=@LuiName", objSqlCnn)
                objSqlAdp.DeleteCommand.Parameters.AddWithValue("@LuiName", mys)
                objSqlCnn.Open()
                objSqlAdp.DeleteCommand.ExecuteNonQuery()
                ' The item is removed from the list directly instead of reloading it through
                ' setList.
                Me.ListBox1.Items.Remove(mys)
                myclssqlset.WriteSqlLog(SystemLoginName, Date.Now, "删除客户类别［" & mys & "］")
            End If
            If objSqlCnn.State = ConnectionState.Open Then objSqlCnn.Close()
        Else
            MsgBox("请选择要删除的选项......", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示窗口")
            Me.ListBox1.Focus()
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Returns True when the category name is still referenced. b_ltd is checked first;
    ''' b_individual is queried only when b_ltd has no match. The name is compared against the
    ''' CustLui column.
    ''' </summary>
    Private Function myFindCustLui(ByVal CustLui As String) As Boolean
        Dim blnret As Boolean = False
        If objSqlCnn.State = ConnectionState.Open Then objSqlCnn.Close()
        objSqlCnn.ConnectionString = myclssqlset.SqlCnnTxt
        objSqlCnn.Open()

        objSqlAdp.SelectCommand = New SqlCommand("select CustLui from b_ltd where CustLui=@CustLui", objSqlCnn)
        objSqlAdp.SelectCommand.Parameters.AddWithValue("@CustLui", CustLui.ToString.Trim)
        ' The temporary table can survive between calls, and Fill would add to its rows, so it is
        ' emptied before each query.
        If Not (objDs.Tables("temp_FindCustLui") Is Nothing) Then objDs.Tables("temp_FindCustLui").Clear()
        objSqlAdp.Fill(objDs, "temp_FindCustLui")
        If Me.objDs.Tables("temp_FindCustLui").Rows.Count > 0 Then
            MsgBox("在公司客户数据库中找到此类型［" & CustLui.ToString.Trim & "］的客户，不能删除......", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "提示窗口")
            blnret = True
        Else
            objSqlAdp.SelectCommand = New SqlCommand("select CustLui from b_individual where CustLui=@CustLui", objSqlCnn)
            objSqlAdp.SelectCommand.Parameters.AddWithValue("@CustLui", CustLui.ToString.Trim)
            If Not (objDs.Tables("temp_FindCustLui") Is Nothing) Then objDs.Tables("temp_FindCustLui").Clear()
            objSqlAdp.Fill(objDs, "temp_FindCustLui")
            If Me.objDs.Tables("temp_FindCustLui").Rows.Count > 0 Then
                MsgBox("在个人客户数据库中找到此类型［" & CustLui.ToString.Trim & "］的客户，不能删除......", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "提示窗口")
                blnret = True
            End If
        End If

        If objSqlCnn.State = ConnectionState.Open Then objSqlCnn.Close()
        Return blnret
    End Function
End Class
