' Adds a product category, made of a number and a name, to the b_luibase table. Saving first
' checks the user's permission, then requires both text boxes to be filled. mySaveLui then loads
' every existing row into the dataset table temp_luibase, rejects a duplicate number or name, and
' inserts the new row with parameters. btnSave_Click owns closing the shared connection. The
' TextChanged handlers keep the error marks in step with typing, and double-clicking the number
' box fills in a number.
Imports System.Data.SqlClient

Public Class LuiBase
    Dim mycls As New sqlset
#Region ""
    '   连接到sqlserver数据库所需变量
    Dim objSqlcnn As New SqlConnection
    Dim objSqlcmm As New SqlCommand
    Dim objSqladp As New SqlDataAdapter
    Dim objDs As New DataSet
#End Region

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The permission check runs before any field validation; when Main is Nothing the save
        ' ends without a message.
        If Not mycls.myReadUserSet(SystemLoginName, myQx.ChanBaseMang.NewChanLui.SystemStr.Trim) Then
            If Not Main Is Nothing Then Main.TimerStart("您没有［新建产品类别］的权限......") : Exit Sub
            Exit Sub
        End If
        If txtLuiNO.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtLuiNO, "请输入产品类别编号......")
            txtLuiNO.Focus()
            Exit Sub
        End If
        If txtLuiName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtLuiName, "请输入产品类别名称......")
            txtLuiName.Focus()
            Exit Sub
        End If
        Try
            mySaveLui()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Information, "系统提示")
        Finally
            ' The connection is closed here whether mySaveLui returns early, succeeds or throws,
            ' because mySaveLui never closes it itself.
            objSqlcnn.Close()
        End Try
    End Sub
    ' 保存新产品类别子程序
    Private Sub mySaveLui()
        ' The connection field is reused across saves, and an open connection's ConnectionString
        ' cannot be reassigned, so it is closed first.
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.sqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select * from b_luibase", objSqlcnn)
        ' Clearing old rows keeps rows from an earlier save from being counted again by the
        ' duplicate checks.
        If objDs.Tables("temp_luibase") Is Nothing = False Then
            objDs.Tables("temp_luibase").Clear()
        End If
        objSqladp.Fill(objDs, "temp_luibase")
        ' Single quotes are doubled for the DataTable filter syntax, so O'Neil is matched as
        ' 'O''Neil'. Any matching row stops the save.
        If objDs.Tables("temp_luibase").Select("luino ='" & txtLuiNO.Text.ToString.Trim.Replace("'", "''") & "'").GetLength(0) > 0 Then
            ErrPro.SetError(Me.txtLuiNO, "此产品类别编号已存在，请重新输入......")
            txtLuiNO.Focus()
            Exit Sub
        End If
        If objDs.Tables("temp_luibase").Select("luiname='" & Me.txtLuiName.Text.ToString.Trim.Replace("'", "''") & "'").GetLength(0) > 0 Then
            ErrPro.SetError(txtLuiName, "此类别名称已存在，请重新输入......")
            txtLuiName.Focus()
            Exit Sub
        End If
        Dim strSql As String = "insert into b_luibase (luino,luiname) values (@luino,@luiname)"
        objSqladp.InsertCommand = New SqlCommand(strSql, objSqlcnn)
        ' Parameters carry the raw trimmed text, so no quote doubling is needed here.
        objSqladp.InsertCommand.Parameters.AddWithValue("@luino", txtLuiNO.Text.ToString.Trim)
        objSqladp.InsertCommand.Parameters.AddWithValue("@luiname", txtLuiName.Text.ToString.Trim)
        objSqladp.InsertCommand.ExecuteNonQuery()
        MsgBox("保存成功.....", MsgBoxStyle.Information, "提示窗口")
        '  写入日志
        mycls.WriteSqlLog(SystemLoginName, Date.Now, "新增产品类别［" & txtLuiName.Text.ToString.Trim & "］")
        ErrPro.Clear()
    End Sub
    Private Sub txtLuiNO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLuiNO.TextChanged
        If txtLuiNO.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtLuiNO, "请输入产品类别编号......")
            Exit Sub
        Else
            ErrPro.SetError(txtLuiNO, "")
        End If
    End Sub

    Private Sub txtLuiName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLuiName.TextChanged
        If txtLuiName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtLuiName, "请输入产品类别名称......")
            Exit Sub
        Else
            ErrPro.SetError(txtLuiName, "")
        End If
    End Sub

    Private Sub txtLuiNO_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLuiNO.MouseEnter
        ToolTip.SetToolTip(txtLuiNO, "双击此输入框可以自动生成产品类别编号......")
    End Sub

    Private Sub txtLuiNO_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLuiNO.DoubleClick
        ' The where clause limits the maximum to codes made only of digits, so codes like A01 are
        ' left out.
        txtLuiNO.Text = mycls.myGetNO("select max(cast(luino as int)) as ltdno from b_luibase where rtrim(ltrim(luino)) not like '%[^0-9]%'", luibaseLong)
    End Sub

End Class
