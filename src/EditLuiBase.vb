' Edits one b_luibase record, chosen by the selected node of baseMang.treView. Load reads that
' record by name into strName and strNO and shows both. The save button checks a permission
' through mycls.myReadUserSet and requires both fields. mySaveLui then rejects a number or name
' already used by another row, updates b_luibase keyed by the old name, and rewrites luiname in
' b_chanbase. The TextChanged handlers keep the error markers in step with empty fields while the
' user types.
Imports System.Data.SqlClient
Public Class editluibase

    Private mycls As New sqlset
    Private objSqlcnn As New SqlConnection
    Private objSqlcmm As New SqlCommand
    Private objSqladp As New SqlDataAdapter
    Private objDs As New DataSet
    ''' <summary>
    ''' strNO and strName hold the record's values as loaded. Both are excluded from the duplicate
    ''' checks, and strName is also the key of both UPDATEs.
    ''' </summary>
    Private strNO As String
    Private strName As String

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' A false result ends the save. The message is shown through Main only when the m_Main
        ' form instance exists.
        If mycls.myReadUserSet(SystemLoginName, myQx.ChanBaseMang.EditChanLui.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［修改产品类别］的权限......")
            End If
            Exit Sub
        End If

        If Me.txtLuiNO.Text.ToString.Trim = String.Empty Then
            Me.ErrPro.SetError(Me.txtLuiNO, "请输入产品类别编号......")
            Me.txtLuiNO.Focus()
            Exit Sub
        End If

        If Me.txtLuiName.Text.ToString.Trim = String.Empty Then
            Me.ErrPro.SetError(Me.txtLuiName, "请输入产品类别名称......")
            Me.txtLuiName.Focus()
            Exit Sub
        End If

        ' Runs only when both fields are non-empty after trimming.
        Call mySaveLui()

    End Sub

    Private Sub mySaveLui()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        ' The connection is opened explicitly here, so every early exit below must close it, as
        ' both duplicate branches do.
        objSqlcnn.Open()

        objSqladp.SelectCommand = New SqlCommand("select * from b_luibase", objSqlcnn)
        If objDs.Tables("temp_luibase") IsNot Nothing Then objDs.Tables("temp_luibase").Clear()
        ' Loads the whole table so the duplicate checks run in memory through DataTable.Select.
        objSqladp.Fill(objDs, "temp_luibase")

        ' Single quotes are doubled to keep the filter expression valid, so O'1 becomes 'O''1'.
        ' The "<>" part drops the record's own original number, so saving an unchanged number
        ' passes.
        If objDs.Tables("temp_luibase").Select("luino ='" & Me.txtLuiNO.Text.ToString.Trim.Replace("'", "''") & "' and luino<>'" & strNO.Replace("'", "''") & "'").Length > 0 Then
            Me.ErrPro.SetError(Me.txtLuiNO, "此产品类别编号已存在，请重新输入......")
            Me.txtLuiNO.Focus()
            objSqlcnn.Close()
            Exit Sub
        End If

        If objDs.Tables("temp_luibase").Select("luiname='" & Me.txtLuiName.Text.ToString.Trim.Replace("'", "''") & "' and luiname<>'" & strName.Replace("'", "''") & "'").Length > 0 Then
            Me.ErrPro.SetError(Me.txtLuiName, "此类别名称已存在，请重新输入......")
            Me.txtLuiName.Focus()
            objSqlcnn.Close()
            Exit Sub
        End If

        ' The row is found by the old name, not the number, so a new number and a new name are
        ' written in one statement.
        Dim mySqlCmd As String = "update b_luibase set luino=@luino,luiname=@luiname where LuiName=@OldName"
        objSqladp.UpdateCommand = New SqlCommand(mySqlCmd, objSqlcnn)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@luino", Me.txtLuiNO.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@luiname", Me.txtLuiName.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@OldName", strName)
        objSqladp.UpdateCommand.ExecuteNonQuery()

        ' b_chanbase refers to categories by name only, so only the name is carried over and those
        ' rows keep matching after a rename.
        mySqlCmd = "update  b_chanbase set luiname=@luiname where luiname=@OldName"
        objSqladp.UpdateCommand = New SqlCommand(mySqlCmd, objSqlcnn)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@luiname", Me.txtLuiName.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@OldName", strName)
        objSqladp.UpdateCommand.ExecuteNonQuery()

        MsgBox("修改成功.....", MsgBoxStyle.Information, "提示窗口")

        ' The log text records the old number.name pair followed by the new one.
        Call mycls.WriteSqlLog(SystemLoginName, Date.Now, "修改产品类别：" & strNO & "." & strName & " 成 " & Me.txtLuiNO.Text.ToString.Trim & "." & Me.txtLuiName.Text.ToString.Trim)

        Me.ErrPro.Clear()
        objSqlcnn.Close()
        Me.Close()

    End Sub

    Private Sub txtLuiNO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLuiNO.TextChanged
        If Me.txtLuiNO.Text.ToString.Trim = String.Empty Then
            Me.ErrPro.SetError(Me.txtLuiNO, "请输入产品类别编号......")
            Exit Sub
        Else
            ' Passing an empty string to SetError removes the marker.
            Me.ErrPro.SetError(Me.txtLuiNO, "")
        End If
    End Sub

    Private Sub txtLuiName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLuiName.TextChanged
        If Me.txtLuiName.Text.ToString.Trim = String.Empty Then
            Me.ErrPro.SetError(Me.txtLuiName, "请输入产品类别名称......")
            Exit Sub
        Else
            Me.ErrPro.SetError(Me.txtLuiName, "")
        End If
    End Sub

    Private Sub editluibase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The tree node's Name is used as the category name and becomes the lookup key.
        strName = baseMang.treView.SelectedNode.Name.ToString.Trim

        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()

        objSqladp.SelectCommand = New SqlCommand("select * from b_luibase where LuiName=@LuiName", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@LuiName", strName)
        If objDs.Tables("temp_editlui") IsNot Nothing Then objDs.Tables("temp_editlui").Clear()
        objSqladp.Fill(objDs, "temp_editlui")
        objSqlcnn.Close()
        ' Rows(0) throws if no b_luibase row has this name. If several rows match, only the first
        ' supplies the number.
        strNO = objDs.Tables("temp_editlui").Rows(0).Item("luino").ToString.Trim

        txtLuiNO.Text = strNO
        txtLuiName.Text = strName

    End Sub
End Class
