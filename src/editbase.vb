' Implements an edit form for one product record, loaded from the product whose key is the Name of
' the node selected in baseMang.treView. On load it fills the unit and category drop-downs from
' their lookup tables, then reads the product row and remembers its original number, name, unit
' and category in fields. On save it checks permission and required fields, rejects a number or
' name already used by another product, updates b_chanbase by the original number, and then copies
' the new number, name and unit into b_out and b_bj. Every database step closes and reopens the
' one shared connection, and each query refills a named table in the shared DataSet.
Imports System.Data.SqlClient
Public Class editbase
    Dim myCls As New sqlset
    Dim objSqlcnn As New SqlConnection
    Dim objSqlcmm As New SqlCommand
    Dim objSqladp As New SqlDataAdapter
    Dim objDs As New DataSet
    ''' <summary>
    ''' Original values of the product being edited, set in mySetValues; strNO is the key that the
    ''' duplicate checks exclude and that the updates match on.
    ''' </summary>
    Dim strNO, strName, strDW, strLuiName As String

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub mySaveData()
        Dim strcmm As String
        ' Reopening on every call lets the methods run in any order without failing on an already
        ' open connection.
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select channo,chanName from b_chanbase", objSqlcnn)
        ' Clearing first stops Fill from appending a second copy of the rows on repeated saves.
        If Not objDs.Tables("temp_chanbase") Is Nothing Then objDs.Tables("temp_chanbase").Clear()
        objSqladp.Fill(objDs, "temp_chanbase")

        ' Excluding the original number lets an unchanged number pass: editing A01 and keeping A01
        ' finds only its own row, which channo<>'A01' removes, while typing A02 when A02 exists
        ' gives one match and stops the save. Quotes are doubled so the typed text stays a literal
        ' in the DataTable filter.
        If objDs.Tables("temp_chanbase").Select("channo='" & Replace(txtNO.Text.ToString.Trim, "'", "''") & "' and channo<>'" & Replace(strNO, "'", "''") & "'").Length > 0 Then
            ErrPro.SetError(Me.txtNO, "此产品编号已存在，请重新输入.......")
            Me.txtNO.Focus()
        ElseIf objDs.Tables("temp_chanbase").Select("channame='" & Replace(txtName.Text.ToString.Trim, "'", "''") & "' and channame<>'" & Replace(strName, "'", "''") & "'").Length > 0 Then
            ErrPro.SetError(Me.txtName, "此产品名称已存在，请重新输入.......")
            Me.txtName.Focus()
        Else
            ' Matching on @oldno lets the product number itself be changed.
            strcmm = "update  b_chanbase set channo=@channo,channame=@channame,dw=@dw,luiname=@luiname where channo=@oldno"
            objSqladp.UpdateCommand = New SqlCommand(strcmm, objSqlcnn)
            objSqladp.UpdateCommand.Parameters.AddWithValue("@channo", txtNO.Text.ToString.Trim)
            objSqladp.UpdateCommand.Parameters.AddWithValue("@channame", txtName.Text.ToString.Trim)
            objSqladp.UpdateCommand.Parameters.AddWithValue("@dw", Me.cmbDw.Text.ToString.Trim)
            ' Saves the bound LuiName value, not the displayed text, which also holds the category
            ' number.
            objSqladp.UpdateCommand.Parameters.AddWithValue("@luiname", Me.cmbLuiName.SelectedValue.ToString.Trim)
            objSqladp.UpdateCommand.Parameters.AddWithValue("@oldno", If(strNO, String.Empty))
            objSqladp.UpdateCommand.ExecuteNonQuery()
            myCls.WriteSqlLog(SystemLoginName, Date.Now(), "修改产品：" & strNO & "." & strName & " 成 " & txtNO.Text.ToString.Trim & "." & txtName.Text.ToString.Trim)
            ' Runs after the main update and still uses strNO, so the other tables are matched on
            ' the number before the change.
            Call myUpdataOtherTable()
            MsgBox("修改成功......", MsgBoxStyle.Information, "提示窗口")
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Carries the new number, name and unit into rows of b_out and b_bj that still hold the old
    ''' number; the category is not copied into them.
    ''' </summary>
    Public Sub myUpdataOtherTable()
        Dim strcmm As String
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        strcmm = "update b_out set 编号=@newno,品名规格=@name,单位=@dw where 编号=@oldno"
        objSqladp.UpdateCommand = New SqlCommand(strcmm, objSqlcnn)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@newno", txtNO.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@name", txtName.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@dw", Me.cmbDw.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@oldno", strNO.Trim)
        objSqladp.UpdateCommand.ExecuteNonQuery()

        strcmm = "update b_bj set 编号=@newno,品名规格=@name,单位=@dw where 编号=@oldno"
        objSqladp.UpdateCommand = New SqlCommand(strcmm, objSqlcnn)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@newno", txtNO.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@name", txtName.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@dw", Me.cmbDw.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@oldno", strNO.Trim)
        objSqladp.UpdateCommand.ExecuteNonQuery()
    End Sub

    Private Sub txtNO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNO.TextChanged
        ' Gives feedback while typing; btnSave_Click repeats the same check before saving.
        If txtNO.Text.ToString.Trim() = String.Empty Then
            ErrPro.SetError(Me.txtNO, "请输入产品编号......")
        Else
            ErrPro.SetError(Me.txtNO, "")
        End If
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If txtName.Text.ToString.Trim() = String.Empty Then
            ErrPro.SetError(Me.txtName, "请输入产品名称......")
        Else
            ErrPro.SetError(Me.txtName, "")
        End If
    End Sub

    ''' <summary>
    ''' Unit and category are checked on losing focus, since they can also be chosen from the list.
    ''' </summary>
    Private Sub cmbDw_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDw.LostFocus
        If Me.cmbDw.Text.ToString.Trim() = String.Empty Then
            ErrPro.SetError(Me.cmbDw, "请选择或输入计量单位.......")
        Else
            ErrPro.SetError(Me.cmbDw, "")
        End If
    End Sub

    Private Sub cmbLuiName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLuiName.LostFocus
        If Me.cmbLuiName.Text.ToString.Trim() = String.Empty Then
            ErrPro.SetError(Me.cmbLuiName, "请选择所属类别......")
        Else
            ErrPro.SetError(Me.cmbLuiName, "")
        End If
    End Sub

    Private Sub mySetCmbLuiName()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        ' The list shows the name followed by the number in brackets, while SelectedValue returns
        ' the plain LuiName that b_chanbase stores.
        Dim strSQLstr = "select rtrim(LuiName)+'  ［'+ rtrim(LuiNO)+'］'  as displayStr,LuiName from b_luibase"
        objSqladp.SelectCommand = New SqlCommand(strSQLstr, objSqlcnn)
        If Not objDs.Tables("temp_luibase") Is Nothing Then objDs.Tables("temp_luibase").Clear()
        objSqladp.Fill(objDs, "temp_luibase")
        Me.cmbLuiName.DataSource = objDs.Tables("temp_luibase")
        Me.cmbLuiName.DisplayMember = "displayStr"
        Me.cmbLuiName.ValueMember = "luiName"
    End Sub

    Private Sub mySetCmbDw()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select dwName,rtrim(dwName)+'" & ChrW(&H3000) & "［'+rtrim(dwNO)+'］' as displayStr from b_dw", objSqlcnn)
        If Not objDs.Tables("temp_dw") Is Nothing Then objDs.Tables("temp_dw").Clear()
        objSqladp.Fill(objDs, "temp_dw")
        Me.cmbDw.DataSource = objDs.Tables("temp_dw")
        ' The list shows and returns dwName, so the unit text saved from cmbDw.Text matches the
        ' b_dw name.
        Me.cmbDw.DisplayMember = "dwName"
        Me.cmbDw.ValueMember = "dwName"
    End Sub

    Private Sub 设置计量单位DToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 设置计量单位DToolStripMenuItem.Click
        ' The list is reloaded after the modal dialog closes, so units added there can be picked
        ' at once.
        dw.ShowDialog()
        Call mySetCmbDw()
    End Sub

    Private Sub 产品类别设置LToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 产品类别设置LToolStripMenuItem.Click
        ' The category list is reloaded after the dialog closes for the same reason.
        LuiBase.ShowDialog()
        Call mySetCmbLuiName()
    End Sub

    Private Sub mySetValues()
        ' The product key is taken from the selected tree node's Name in baseMang, so a node must
        ' be selected before this form loads.
        strNO = baseMang.treView.SelectedNode.Name.ToString.Trim
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select * from b_chanbase where ChanNO=@chanNO", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@chanNO", strNO)
        If Not objDs.Tables("temp_basem") Is Nothing Then objDs.Tables("temp_basem").Clear()
        objSqladp.Fill(objDs, "temp_basem")

        ' Only the first row is read; if no product matches, Rows(0) throws and editbase_Load
        ' shows the message.
        strName = objDs.Tables("temp_basem").Rows(0).Item("channame").ToString.Trim
        ' Kept with their nchar padding, as the lists hold them: Mono matches SelectedValue exactly,
        ' where .NET's DataView ignores the padding.
        strDW = objDs.Tables("temp_basem").Rows(0).Item("dw").ToString
        strLuiName = objDs.Tables("temp_basem").Rows(0).Item("luiname").ToString
        Me.txtNO.Text = strNO
        Me.txtName.Text = strName
        ' Setting SelectedValue picks the list entry whose value matches the stored one; the lists
        ' must already be bound.
        Me.cmbDw.SelectedValue = strDW
        Me.cmbLuiName.SelectedValue = strLuiName
    End Sub

    Private Sub editbase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The lists are filled before mySetValues so its SelectedValue assignments have
            ' entries to match; any failure in the three steps is reported in one message.
            mySetCmbLuiName()
            mySetCmbDw()
            mySetValues()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "系统提示")
        End Try
    End Sub

    Private Sub editbase_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        objSqlcnn.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The permission check runs before any validation, and a denied user only gets a message
        ' through Main when Main exists.
        If myCls.myReadUserSet(SystemLoginName, myQx.ChanBaseMang.EditChanBase.SystemStr.Trim) = False Then
            If Main IsNot Nothing Then
                Main.TimerStart("您没有［修改产品信息］的权限......")
            End If
            Exit Sub
        End If

        ' Fields are checked in screen order and the first empty one gets the error and focus, so
        ' later fields are not marked until it is filled.
        If txtNO.Text.ToString.Trim() = String.Empty Then
            ErrPro.SetError(Me.txtNO, "请输入产品编号......")
            Me.txtNO.Focus()
        ElseIf txtName.Text.ToString.Trim() = String.Empty Then
            ErrPro.SetError(Me.txtName, "请输入产品名称......")
            Me.txtName.Focus()
        ElseIf Me.cmbDw.Text.ToString.Trim() = String.Empty Then
            ErrPro.SetError(Me.cmbDw, "请选择或输入计量单位.......")
            Me.cmbDw.Focus()
        ElseIf Me.cmbLuiName.Text.ToString.Trim() = String.Empty Then
            ErrPro.SetError(Me.cmbLuiName, "请选择所属类别......")
            Me.cmbLuiName.Focus()
        Else
            Try
                ' Database errors from the duplicate checks or updates are shown here, and the
                ' form stays open for another try.
                mySaveData()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, "系统提示")
            End Try
        End If
    End Sub
End Class
