''' <summary>
''' Shows a registration form: on load it fills in the company name, builds a machine ID from
''' idtoreg of that name followed by the trimmed ReadPhysicalDrive text, and locks the code box if
''' RegID already reports this machine. On OK, a code equal to idtoreg of the whole ID text inserts
''' or updates a syslogin row keyed by the drive text, marked with expt '1'. A code equal to the
''' day's trial number does the same with expt '150', and any other code shows an error beside the
''' box. The connection is opened only when it is closed and stays open across clicks.
''' </summary>
Public Class reg

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    Private mycls As New sqlset
    Private objSqlcnn As New SqlClient.SqlConnection
    Private objSqlcmm As New SqlClient.SqlCommand
    Private objSqladp As New SqlClient.SqlDataAdapter
    Private objDs As New DataSet

    Private Sub reg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtLtdName.Text = mycls.GetLtdName()
        ' The ID is the idtoreg result for the company name followed directly by the drive string.
        ' txtLtdName_TextChanged rebuilds it the same way on every name edit.
        txtID.Text = mycls.idtoreg(txtLtdName.Text.Trim) & ReadPhysicalDrive.Trim
        txtRegID.Focus()

        '检查是否已经注册
        If mycls.RegID(ReadPhysicalDrive.Trim) = True Then
            txtRegID.Text = "本机已注册"
            txtRegID.ReadOnly = True
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' The expected code is derived from the entire ID text (the name part plus the drive
        ' string), and both sides are trimmed before the string comparison.
        If mycls.idtoreg(txtID.Text.Trim) = txtRegID.Text.Trim Then    '当输入的注册码与函数给出的数相同时 
            If objSqlcnn.State = ConnectionState.Closed Then
                objSqlcnn.ConnectionString = mycls.SqlCnnTxt
                objSqlcnn.Open()
            End If
            objSqladp.SelectCommand = New SqlClient.SqlCommand("select * from syslogin where expname=@expname", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@expname", CObj(ReadPhysicalDrive.ToString.Trim))
            ' tryID is cleared so that Fill does not append to rows from an earlier click, and the
            ' count reflects only this lookup.
            If Not objDs.Tables("tryID") Is Nothing Then
                objDs.Tables("tryID").Clear()
            End If
            objSqladp.Fill(objDs, "tryID")
            ' An existing row has only explogin replaced, and expt keeps its value. A new row gets
            ' expt '1' and an empty exptohdd.
            If objDs.Tables("tryID").Rows.Count > 0 Then    '已经注册的用户，只能更新其注册码
                objSqladp.UpdateCommand = New SqlClient.SqlCommand("update  syslogin set explogin=@explogin where expname=@expname", objSqlcnn)
                objSqladp.UpdateCommand.Parameters.AddWithValue("@explogin", CObj(txtRegID.Text.ToString.Trim))
                objSqladp.UpdateCommand.Parameters.AddWithValue("@expname", CObj(ReadPhysicalDrive.Trim))
                objSqladp.UpdateCommand.ExecuteNonQuery()
            Else
                objSqladp.InsertCommand = New SqlClient.SqlCommand("insert into syslogin (expname,expt,explogin,exptohdd) values(@expname,'1',@explogin,'')", objSqlcnn)
                objSqladp.InsertCommand.Parameters.AddWithValue("@expname", CObj(ReadPhysicalDrive.ToString.Trim))
                objSqladp.InsertCommand.Parameters.AddWithValue("@explogin", CObj(txtRegID.Text.ToString.Trim))
                objSqladp.InsertCommand.ExecuteNonQuery()
            End If
            MsgBox("注册成功，感谢使用......", MsgBoxStyle.Information, "提示窗口")
        ElseIf (txtRegID.Text.ToString.Trim = (Date.Now.Year + Date.Now.Month + Date.Now.Day).ToString.Trim) Then   '允许试用
            If objSqlcnn.State = ConnectionState.Closed Then
                objSqlcnn.ConnectionString = mycls.SqlCnnTxt
                objSqlcnn.Open()
            End If
            objSqladp.SelectCommand = New SqlClient.SqlCommand("select * from syslogin where expname=@expname", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@expname", CObj(ReadPhysicalDrive.ToString.Trim))
            If Not objDs.Tables("tryID") Is Nothing Then
                objDs.Tables("tryID").Clear()
            End If
            objSqladp.Fill(objDs, "tryID")
            ' For an existing row the trial path sets only expt to '150' and leaves explogin
            ' unchanged. A new row stores the typed code as explogin.
            If objDs.Tables("tryID").Rows.Count > 0 Then
                objSqladp.UpdateCommand = New SqlClient.SqlCommand("update  syslogin set expt='150' where expname=@expname", objSqlcnn)
                objSqladp.UpdateCommand.Parameters.AddWithValue("@expname", CObj(ReadPhysicalDrive.Trim))
                objSqladp.UpdateCommand.ExecuteNonQuery()
            Else
                objSqladp.InsertCommand = New SqlClient.SqlCommand("insert into syslogin (expname,expt,explogin,exptohdd) values(@expname,'150',@explogin,'')", objSqlcnn)
                objSqladp.InsertCommand.Parameters.AddWithValue("@expname", CObj(ReadPhysicalDrive.ToString.Trim))
                objSqladp.InsertCommand.Parameters.AddWithValue("@explogin", CObj(txtRegID.Text.ToString.Trim))
                objSqladp.InsertCommand.ExecuteNonQuery()
            End If
            MsgBox("感谢您试用......", MsgBoxStyle.Information, "提示窗口")
        Else
            ' The error icon stays beside the box until txtRegID_TextChanged clears it on the next
            ' edit.
            ErrPro.SetError(txtRegID, "注册码不对，请注意大小写、输入法的全角、半角状态......")
        End If
    End Sub
    Private Sub txtRegID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegID.TextChanged
        ErrPro.SetError(txtRegID, "")
    End Sub
    Private Sub txtLtdName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLtdName.TextChanged
        txtID.Text = mycls.idtoreg(txtLtdName.Text.Trim) & ReadPhysicalDrive.Trim
    End Sub
End Class
