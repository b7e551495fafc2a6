' Maintains the list of payment-method names stored in b_fkfs and shows it in dtgView. Loading
' fills the grid, add inserts one trimmed name after checking for a duplicate, and delete removes
' each selected row by name. All handlers share one connection, adapter and DataSet held in
' fields. Each one closes the connection if it is open and reopens it with mycls.SqlCnnTxt. After
' a successful change, mySetdtgView runs again so the grid matches the table.
Imports System.Data.SqlClient

Public Class fkfs
    Private mycls As New sqlset
    Private objSqlcnn As New SqlConnection
    Private objSqlcmm As New SqlCommand
    Private objSqladp As New SqlDataAdapter
    Private objDs As New DataSet
    Private Sub fkfs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call mySetdtgView()
    End Sub
    ''' <summary>
    ''' Rebinds dtgView to a fresh read of b_fkfs. The DataSet lives as long as the form, so
    ''' temp_fkname is cleared before Fill. Without that, each refresh after an add or delete would
    ''' append the names again and show duplicates.
    ''' </summary>
    Private Sub mySetdtgView() '设置dtgView
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        If Not objDs.Tables("temp_fkname") Is Nothing Then objDs.Tables("temp_fkname").Clear()
        ' The alias becomes the grid's single column header, so Columns(0) below refers to it.
        ' Column widths can only be set after DataSource is assigned, because that is when the
        ' column is created.
        objSqladp.SelectCommand = New SqlCommand("select name as 付款方式 from b_fkfs", objSqlcnn)
        objSqladp.Fill(objDs, "temp_fkname")
        dtgView.DataSource = objDs.Tables("temp_fkname")

        dtgView.RowHeadersWidth = 25
        dtgView.Columns(0).Width = 250

        dtgView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Add proceeds only when mycls.myReadUserSet grants the new-payment-method right. Without
        ' the right, the refusal is shown through Main's timer message, and no message appears
        ' when Main is Nothing.
        If Not mycls.myReadUserSet(SystemLoginName, myQx.OutMang.NewFKFS.SystemStr.Trim) Then
            If Not Main Is Nothing Then
                Main.TimerStart("您没有［新建付款方式］的权限......")
                Exit Sub
            End If
        Else
            If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
            objSqlcnn.ConnectionString = mycls.SqlCnnTxt
            objSqlcnn.Open()
            ' Clearing temp_fk makes the row count below reflect only this lookup, not a name
            ' found by an earlier click.
            If Not objDs.Tables("temp_fk") Is Nothing Then objDs.Tables("temp_fk").Clear()
            objSqladp.SelectCommand = New SqlCommand("select name from b_fkfs where name=@name", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@name", txtName.Text.ToString.Trim)
            objSqladp.Fill(objDs, "temp_fk")
            ' The query and the insert use the same trimmed text, so " Cash" and "Cash" count as
            ' the same name here.
            If objDs.Tables("temp_fk").Rows.Count > 0 Then
                ErrPro.SetError(txtName, "此付款名称已存在，请重新输入......")
                Exit Sub
            End If
            objSqladp.InsertCommand = New SqlCommand("insert into b_fkfs (name) values (@name)", objSqlcnn)
            objSqladp.InsertCommand.Parameters.AddWithValue("@name", txtName.Text.ToString.Trim)
            ' The insert runs directly on the open connection; the adapter only holds the command.
            objSqladp.InsertCommand.ExecuteNonQuery()
            mycls.WriteSqlLog(SystemLoginName, Date.Now, "新增付款方式［" & txtName.Text.ToString.Trim & "］")
            Call mySetdtgView()
            MsgBox("保存完成.......", MsgBoxStyle.Information, "提示窗口")
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Not mycls.myReadUserSet(SystemLoginName, myQx.OutMang.DelFKFS.SystemStr.Trim) Then
            If Not Main Is Nothing Then
                Main.TimerStart("您没有［删除付款方式］的权限......")
                Exit Sub
            End If
        ElseIf dtgView.SelectedRows.Count > 0 Then
            ' Button2 makes "No" the default answer. Nothing is deleted unless the user explicitly
            ' picks "Yes".
            If MessageBox.Show("确定要删除您选择的 " & dtgView.SelectedRows.Count.ToString.Trim & " 项记录吗？......", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
                objSqlcnn.ConnectionString = mycls.SqlCnnTxt
                objSqlcnn.Open()

                Dim myRow As DataGridViewRow

                ' Each selected row's first cell supplies the name to delete, and one log entry is
                ' written per row. For example, selecting two rows issues two deletes and two log
                ' entries. Deleting by name removes every b_fkfs row carrying that name.
                For Each myRow In dtgView.SelectedRows
                    objSqladp.DeleteCommand = New SqlCommand("delete from b_fkfs where name=@name", objSqlcnn)
                    objSqladp.DeleteCommand.Parameters.AddWithValue("@name", myRow.Cells(0).Value.ToString.Trim)
                    objSqladp.DeleteCommand.ExecuteNonQuery()
                    mycls.WriteSqlLog(SystemLoginName, Date.Now, "删除付款方式［" & myRow.Cells(0).Value.ToString.Trim & "］")
                Next
                Call mySetdtgView()
            End If
        Else
            MsgBox("没有选择要删除的记录......", MsgBoxStyle.Exclamation, "提示窗口")
            Exit Sub
        End If
    End Sub
End Class
