Imports System.Data.SqlClient
''' <summary>
''' 查找 (from baseMang): finds products in b_chanbase whose number or name holds the text typed,
''' the way selebase searches.
''' </summary>
Public Class seekbase
    Dim mycls As New sqlset
    Dim objSqlcnn As New SqlConnection
    Dim objSqladp As New SqlDataAdapter
    Dim objDs As New DataSet

    Private Sub btnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeek.Click
        ' Trim makes input of spaces alone count as empty, so no query runs.
        If txtSeek.Text.Trim = String.Empty Then
            MsgBox("请输入要查找的产品编号或名称......", MsgBoxStyle.Information, "提示窗口")
            txtSeek.Focus()
            Exit Sub
        End If
        ' The connection opened by the previous search stays open until this line closes it,
        ' before it is given a connection string again and reopened.
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        ' Fill appends to an existing table, so clearing it first keeps the earlier search's rows
        ' out of this result.
        If objDs.Tables("temp_base") IsNot Nothing Then objDs.Tables("temp_base").Clear()
        objSqladp.SelectCommand = New SqlCommand("select rtrim(ChanNo) as 产品编号,rtrim(ChanName) as 产品名称,DW as 单位,luiname as 所属类别 from b_chanbase where ChanNo like @seek or ChanName like @seek", objSqlcnn)
        ' One parameter serves both LIKE tests. Wrapped in %, the text matches anywhere, so 12
        ' finds A123. A typed % or _ also acts as a wildcard.
        objSqladp.SelectCommand.Parameters.AddWithValue("@seek", "%" & txtSeek.Text.Trim & "%")
        objSqladp.Fill(objDs, "temp_base")
        dtgView.DataSource = objDs.Tables("temp_base")
        If objDs.Tables("temp_base").Rows.Count = 0 Then
            MsgBox("没有找到与［" & txtSeek.Text.Trim & "］相符的产品......", MsgBoxStyle.Information, "提示窗口")
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
