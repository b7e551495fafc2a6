' A Windows form lists the b_HangYe table (number and name) in a grid and lets the user add or
' delete entries. Every handler shares one connection, one data adapter and one DataSet held as
' fields. Each database step closes the connection if it is open, resets the connection string,
' opens it again and assigns the adapter command it needs. Adding checks a permission and requires
' both text boxes. It rejects a number or name already in the table, inserts the row and reloads
' the grid. Deleting checks a permission and refuses when a customer's CustWay equals the selected
' name. It then asks for confirmation, deletes by name and reloads.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class HangYe
    '----------------------------------------------
    Private mycls As New sqlset()   '创建连接字符串
    ''' <summary>
    ''' Field initializers run in declaration order, so mycls exists before its SqlCnnTxt is read
    ''' here; the string is captured once per form instance.
    ''' </summary>
    Dim cnntxt As String = mycls.SqlCnnTxt
    Dim objSqlcnn As New SqlClient.SqlConnection    '数据库连接
    Dim objSqlcmm As New SqlClient.SqlCommand       '命令
    Dim objSqladp As New SqlClient.SqlDataAdapter   '适配
    Dim objDs As New DataSet                        '数据集
    '----------------------------------------------

    Private Sub HangYe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.RowHeadersWidth = 25
        SetDataGridView()
        ' Column widths are set only after SetDataGridView binds the table, because the grid has
        ' no columns before that.
        DataGridView1.Columns(0).Width = 78
        DataGridView1.Columns(1).Width = 160
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub HangYe_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The shared connection stays open after each load, insert or delete, so it is closed
        ' here.
        objSqlcnn.Close()
    End Sub

    Private Sub SetDataGridView()
        If Me.objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = cnntxt
        ' The aliases become the grid headers. Load sizes columns 0 and 1, and delete reads column
        ' 1, so both depend on this column order.
        objSqladp.SelectCommand = New SqlCommand("select HangYeNo as 行业编号,HangYeName as 行业名称 from b_HangYe", objSqlcnn)
        objSqlcnn.Open()
        ' Removing all tables makes Fill build b_HangYe from scratch instead of appending to the
        ' rows already loaded.
        objDs.Tables.Clear()
        objSqladp.Fill(objDs, "b_HangYe")
        DataGridView1.DataSource = objDs.Tables("b_HangYe")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim mysql As New sqlset
        mysql.DoAll()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Without the permission, the message goes through Main's TimerStart only when that form
        ' exists; the handler returns in either case.
        If Not (mycls.myReadUserSet(SystemLoginName, myQx.CustMang.NewHangYeLui.SystemStr.Trim)) Then
            If My.Forms.Main IsNot Nothing Then
                My.Forms.Main.TimerStart("您没有［新建行业］的权限......")
            End If
            Exit Sub
        End If
        If txtNo.Text.ToString.Trim = String.Empty Then
            MsgBox("请输入行业编号......", MsgBoxStyle.Information, "提示窗口")
            txtNo.Focus()
            Exit Sub
        ElseIf txtName.Text.ToString.Trim = String.Empty Then
            MsgBox("请输入行业名称......", MsgBoxStyle.Information, "提示窗口")
            txtName.Focus()
            Exit Sub
        End If
        If Me.objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = cnntxt
        objSqladp.SelectCommand = New SqlCommand("select * from b_HangYe where HangYeNo=@HangYeNo", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@HangYeNo", txtNo.Text.ToString.Trim)
        objSqlcnn.Open()
        ' Without this clear, the grid's rows would already sit in b_HangYe, and the count below
        ' would find a match for any input.
        objDs.Tables.Clear()
        objSqladp.Fill(objDs, "b_HangYe")
        If objDs.Tables("b_HangYe").Rows.Count > 0 Then
            MsgBox("此行业编号已存在......", MsgBoxStyle.Information, "提示窗口")
            txtNo.Focus()
            Exit Sub
        End If
        ' The connection is still open, so the second Fill runs without reopening. The cleared
        ' table holds only rows whose name matches.
        objDs.Tables.Clear()
        objSqladp.SelectCommand = New SqlCommand("select * from b_HangYe where HangYeName=@HangYeName", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@HangYeName", txtName.Text.ToString.Trim)
        objSqladp.Fill(objDs, "b_HangYe")
        If objDs.Tables("b_HangYe").Rows.Count > 0 Then
            MsgBox("此行业名称已存在......", MsgBoxStyle.Information, "提示窗口")
            txtName.Focus()
            Exit Sub
        End If
        Saveb_HangYe()
        SetDataGridView()
    End Sub

    Private Sub Saveb_HangYe()
        If Me.objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = cnntxt
        ' The insert is executed directly by ExecuteNonQuery; the adapter only holds the command
        ' and never calls Update.
        objSqladp.InsertCommand = New SqlCommand("insert into b_HangYe (HangYeNo,HangYeName) values (@HangYeNo,@HangYeName)", objSqlcnn)
        objSqladp.InsertCommand.Parameters.AddWithValue("@HangYeNo", txtNo.Text.ToString.Trim)
        objSqladp.InsertCommand.Parameters.AddWithValue("@HangYeName", txtName.Text.ToString.Trim)
        objSqlcnn.Open()
        objSqladp.InsertCommand.ExecuteNonQuery()
        MsgBox("保存完成......", MsgBoxStyle.Information, "提示窗口")
        ' The log text is read from txtName before the boxes are emptied below, so these steps
        ' must stay in this order.
        mycls.WriteSqlLog(SystemLoginName, Date.Now, "新增行业名称［" & txtName.Text.ToString.Trim & "］")
        txtNo.Text = String.Empty
        txtName.Text = String.Empty
        txtNo.Focus()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If Not (mycls.myReadUserSet(SystemLoginName, myQx.CustMang.DelHangYeLui.SystemStr.Trim)) Then
            If My.Forms.Main IsNot Nothing Then
                My.Forms.Main.TimerStart("您没有［删除行业］的权限......")
            End If
            Exit Sub
        End If
        ' FullRowSelect, set in Load, ties every selected cell to a selected row, so
        ' SelectedRows(0) exists whenever this count is above zero.
        If DataGridView1.SelectedCells.Count > 0 Then
            Dim delText As String = DataGridView1.SelectedRows(0).Cells(1).Value.ToString.Trim
            ' myFindCustHY shows its own warning before it returns True, so this handler exits
            ' silently.
            If myFindCustHY(delText) = True Then
                Exit Sub
            End If
            If MessageBox.Show("确定要删除行业名称：" & vbCr & vbCr & delText, "提示窗口", _
               MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                If Me.objSqlcnn.State = ConnectionState.Open Then
                    objSqlcnn.Close()
                End If
                ' Rows are deleted by name, not by number. Because Button1 rejects duplicate
                ' names, at most one row matches when all rows came through that handler.
                objSqladp.DeleteCommand = New SqlCommand("delete from b_HangYe where HangYeName=@HangYeName", objSqlcnn)
                objSqladp.DeleteCommand.Parameters.AddWithValue("@HangYeName", delText)
                objSqlcnn.Open()
                objSqladp.DeleteCommand.ExecuteNonQuery()
                mycls.WriteSqlLog(SystemLoginName, Date.Now, "删除行业名称［" & delText & "］")
                SetDataGridView()
            End If
        Else
            MsgBox("请选择要删除的项目......", MsgBoxStyle.Information, "提示窗口")
        End If
    End Sub

    ''' <summary>
    ''' Looks for the name as CustWay first in b_ltd, then in b_individual. It warns and returns
    ''' True on the first match, returns False otherwise, and leaves the connection open.
    ''' </summary>
    Private Function myFindCustHY(ByVal HY As String) As Boolean
        myFindCustHY = False
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select CustWay from b_ltd where CustWay=@CustWay", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@CustWay", HY.ToString.Trim)
        ' Fill adds to an existing table, so old rows are cleared first. Suppose an earlier call
        ' left one b_ltd row. Without this clear, the count would start at 1 and block every later
        ' delete.
        If objDs.Tables("temp_FindCustHY") IsNot Nothing Then
            objDs.Tables("temp_FindCustHY").Clear()
        End If
        objSqladp.Fill(objDs, "temp_FindCustHY")
        If objDs.Tables("temp_FindCustHY").Rows.Count > 0 Then
            MsgBox("在公司客户数据库中找到此行业［" & HY.ToString.Trim & "］的客户，不能删除......", MsgBoxStyle.Exclamation, "提示窗口")
            myFindCustHY = True
            Exit Function
        End If
        ' b_individual is queried only when b_ltd had no match.
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select CustWay from b_individual where CustWay=@CustWay", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@CustWay", HY.ToString.Trim)
        If objDs.Tables("temp_FindCustHY") IsNot Nothing Then
            objDs.Tables("temp_FindCustHY").Clear()
        End If
        objSqladp.Fill(objDs, "temp_FindCustHY")
        If objDs.Tables("temp_FindCustHY").Rows.Count > 0 Then
            MsgBox("在个人客户数据库中找到此行业［" & HY.ToString.Trim & "］的客户，不能删除......", MsgBoxStyle.Exclamation, "提示窗口")
            myFindCustHY = True
            Exit Function
        End If
    End Function
End Class
