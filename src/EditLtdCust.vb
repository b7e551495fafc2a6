' Edits an existing company customer by reusing the inherited add-customer form. The constructor
' and the overridden myDefaultValues copy the row selected in custMang.dtgView into the controls,
' and the overridden SaveLtdInf writes the edited values back. strNo holds the customer number the
' database row has before the edit. It keys the duplicate checks and every UPDATE, and it is moved
' to the new number after a successful save. Saving checks that the number and name are unique,
' updates b_ltd, then rewrites the number and name in b_bj, b_out, b_tel and b_linkman so those
' rows follow the renamed customer.
Imports System.Data.SqlClient
Public Class EditLtdCust
Inherits 客户管理.AddLtd
    ''' <summary>
    ''' Supplies the connection string read into Cnntxt and the WriteSqlLog call used after a save.
    ''' </summary>
    Private Mycls As New sqlset
    Private objSqlcnn As New SqlConnection
    Private objSqlcmm As New SqlCommand
    Private objSqladp As New SqlDataAdapter
    Private objDs As New DataSet
    Private Cnntxt As String = Mycls.SqlCnnTxt
    ''' <summary>
    ''' The customer number as stored in b_ltd before the pending edit. It is excluded from the
    ''' duplicate checks, so an unchanged number or name does not collide with the customer's own
    ''' row.
    ''' </summary>
    Private strNo As String

    Public Sub New()
        Me.Text = "公司客户修改"
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        ' Captured before the user can touch txtCustNo, so it keeps the old key even if the number
        ' is edited. It requires a selected grid row, otherwise SelectedRows(0) throws.
        strNo = custMang.dtgView.SelectedRows(0).Cells(2).Value.ToString.Trim
    End Sub

    Public Overrides Sub myDefaultValues()
        ' Cell positions are fixed. Cells 0 to 19 map in order onto the form's fields, so every
        ' value depends on the grid's column order.
        Me.cmbBm.SelectedValue = custMang.dtgView.SelectedRows(0).Cells(0).Value.ToString.Trim
        Me.cmbYeWu.SelectedValue = custMang.dtgView.SelectedRows(0).Cells(1).Value.ToString.Trim
        Me.txtCustNo.Text = custMang.dtgView.SelectedRows(0).Cells(2).Value.ToString.Trim
        Me.txtLtdName.Text = custMang.dtgView.SelectedRows(0).Cells(3).Value.ToString.Trim
        Me.txtAddress.Text = custMang.dtgView.SelectedRows(0).Cells(4).Value.ToString.Trim
        Me.txtTel1.Text = custMang.dtgView.SelectedRows(0).Cells(5).Value.ToString.Trim
        Me.txtTel2.Text = custMang.dtgView.SelectedRows(0).Cells(6).Value.ToString.Trim
        Me.txtFax1.Text = custMang.dtgView.SelectedRows(0).Cells(7).Value.ToString.Trim
        Me.txtFax2.Text = custMang.dtgView.SelectedRows(0).Cells(8).Value.ToString.Trim
        Me.txtPostNo.Text = custMang.dtgView.SelectedRows(0).Cells(9).Value.ToString.Trim
        Me.txtMail.Text = custMang.dtgView.SelectedRows(0).Cells(10).Value.ToString.Trim
        Me.txtHomePage.Text = custMang.dtgView.SelectedRows(0).Cells(11).Value.ToString.Trim
        Me.cmbDomain.SelectedValue = custMang.dtgView.SelectedRows(0).Cells(12).Value.ToString.Trim
        Me.cmbCustLui.SelectedValue = custMang.dtgView.SelectedRows(0).Cells(13).Value.ToString.Trim
        Me.cmbCustWay.SelectedValue = custMang.dtgView.SelectedRows(0).Cells(14).Value.ToString.Trim
        Me.cmbSource.Text = custMang.dtgView.SelectedRows(0).Cells(15).Value.ToString.Trim
        Me.cmbState.Text = custMang.dtgView.SelectedRows(0).Cells(16).Value.ToString.Trim
        Me.txtOpenBank.Text = custMang.dtgView.SelectedRows(0).Cells(17).Value.ToString.Trim
        Me.txtAccounts.Text = custMang.dtgView.SelectedRows(0).Cells(18).Value.ToString.Trim
        Me.txtRemark.Text = custMang.dtgView.SelectedRows(0).Cells(19).Value.ToString.Trim
    End Sub

    Public Overrides Sub SaveLtdInf()
        ' If the connection were still open from an earlier call, calling Open again at the
        ' UPDATE would fail without this.
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()

        objSqlcnn.ConnectionString = Cnntxt

        ' Looks for another customer already using the entered number; the "LtdNo<>@OldNo" clause
        ' skips this customer's own row. With old number A01, entering A01 again finds nothing and
        ' the save goes on. Entering A02 when A02 already exists returns one row and stops the
        ' save.
        objSqladp.SelectCommand = New SqlCommand("select LtdNo from b_ltd where LtdNo=@LtdNo and LtdNo<>@OldNo", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@LtdNo", txtCustNo.Text.ToString.Trim)
        objSqladp.SelectCommand.Parameters.AddWithValue("@OldNo", strNo.Trim())
        ' Fill appends to an existing table, so the earlier rows are cleared first. Otherwise a
        ' hit left from a previous check would make Rows.Count nonzero here.
        If objDs.Tables("b_ltd") IsNot Nothing Then objDs.Tables("b_ltd").Clear()
        ' Fill opens and closes the connection itself when it is closed, so these lookups need no
        ' explicit Open.
        objSqladp.Fill(objDs, "b_ltd")
        If objDs.Tables("b_ltd").Rows.Count > 0 Then
            MsgBox("此客户编号已存在：" & vbCr & vbCr & txtCustNo.Text.ToString.Trim, MsgBoxStyle.Information, "提示窗口")
            txtCustNo.Focus()
            Exit Sub
        End If

        ' The same check for the company name, again excluding the row keyed by the old number.
        objSqladp.SelectCommand = New SqlCommand("select LtdNo from b_ltd where LtdName=@LtdName and ltdno<>@OldNo", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@LtdName", txtLtdName.Text.ToString.Trim)
        objSqladp.SelectCommand.Parameters.AddWithValue("@OldNo", strNo.Trim)
        If objDs.Tables("b_ltd") IsNot Nothing Then objDs.Tables("b_ltd").Clear()
        objSqladp.Fill(objDs, "b_ltd")
        If objDs.Tables("b_ltd").Rows.Count > 0 Then
            MsgBox("此客户名称已存在：" & vbCr & vbCr & txtLtdName.Text.ToString.Trim, MsgBoxStyle.Information, "提示窗口")
            txtLtdName.Focus()
            Exit Sub
        End If

        Dim mySqlCmd As String = "update b_ltd set bmname=@bmname, ywname=@ywname, LtdNo=@LtdNo,LtdName=@LtdName,Address=@Address,Tel1=@Tel1,Tel2=@Tel2,Fax1=@Fax1,Fax2=@Fax2,PostNo=@PostNo,Mail=@Mail,WebName=@WebName,Domain=@Domain,CustLui=@CustLui,CustWay=@CustWay,CustSource=@CustSource,CustState=@CustState,OpenBank=@OpenBank,Accounts=@Accounts,Remark=@Remark where ltdno=@OldNo"

        objSqladp.UpdateCommand = New SqlCommand(mySqlCmd, objSqlcnn)
        With objSqladp.UpdateCommand.Parameters
            ' The first two combos pass SelectedValue, while the later combos pass their displayed
            ' Text. @OldNo in the WHERE clause picks the row, and @LtdNo may give it a new number.
            .AddWithValue("@bmname", Me.cmbBm.SelectedValue.ToString.Trim)
            .AddWithValue("@ywname", Me.cmbYeWu.SelectedValue.ToString.Trim)
            .AddWithValue("@LtdNo", Me.txtCustNo.Text.ToString.Trim)
            .AddWithValue("@LtdName", Me.txtLtdName.Text.ToString.Trim)
            .AddWithValue("@Address", Me.txtAddress.Text.ToString.Trim)
            .AddWithValue("@Tel1", Me.txtTel1.Text.ToString.Trim)
            .AddWithValue("@Tel2", Me.txtTel2.Text.ToString.Trim)
            .AddWithValue("@Fax1", Me.txtFax1.Text.ToString.Trim)
            .AddWithValue("@Fax2", Me.txtFax2.Text.ToString.Trim)
            .AddWithValue("@PostNo", Me.txtPostNo.Text.ToString.Trim)
            .AddWithValue("@Mail", Me.txtMail.Text.ToString.Trim)
            .AddWithValue("@WebName", Me.txtHomePage.Text.ToString.Trim)
            .AddWithValue("@Domain", Me.cmbDomain.Text.ToString.Trim)
            .AddWithValue("@CustLui", Me.cmbCustLui.Text.ToString.Trim)
            .AddWithValue("@CustWay", Me.cmbCustWay.Text.ToString.Trim)
            .AddWithValue("@CustSource", Me.cmbSource.Text.ToString.Trim)
            .AddWithValue("@CustState", Me.cmbState.Text.ToString.Trim)
            .AddWithValue("@OpenBank", Me.txtOpenBank.Text.ToString.Trim)
            .AddWithValue("@Accounts", Me.txtAccounts.Text.ToString.Trim)
            .AddWithValue("@Remark", Me.txtRemark.Text.ToString.Trim)
            .AddWithValue("@OldNo", strNo.Trim())
        End With
        ' ExecuteNonQuery, unlike Fill, needs an already open connection. The Finally below closes
        ' it whether or not an update throws.
        objSqlcnn.Open()
        Try
        objSqladp.UpdateCommand.ExecuteNonQuery()

        ' Rows in b_bj keyed by the old number get the new number and name, but only where 客户类别
        ' equals '公司客户'. Rows with any other value there keep the old number.
        mySqlCmd = "update b_bj set 客户编号=@NewNo,收货单位=@NewName where 客户编号=@OldNo  and 客户类别='公司客户'"
        objSqladp.UpdateCommand = New SqlCommand(mySqlCmd, objSqlcnn)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@NewNo", Me.txtCustNo.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@NewName", Me.txtLtdName.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@OldNo", strNo.Trim())
        objSqladp.UpdateCommand.ExecuteNonQuery()

        ' The same rewrite for b_out, with the same filter.
        mySqlCmd = "update b_out set 客户编号=@NewNo,收货单位=@NewName where 客户编号=@OldNo  and 客户类别='公司客户'"
        objSqladp.UpdateCommand = New SqlCommand(mySqlCmd, objSqlcnn)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@NewNo", Me.txtCustNo.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@NewName", Me.txtLtdName.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@OldNo", strNo.Trim())
        objSqladp.UpdateCommand.ExecuteNonQuery()

        ' b_tel uses its own column names and filters on CustLui being '公司类型'.
        mySqlCmd = "update b_tel set CustNo=@NewNo,CustName=@NewName where CustNO=@OldNo and CustLui='公司类型'"
        objSqladp.UpdateCommand = New SqlCommand(mySqlCmd, objSqlcnn)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@NewNo", Me.txtCustNo.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@NewName", Me.txtLtdName.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@OldNo", strNo.Trim())
        objSqladp.UpdateCommand.ExecuteNonQuery()

        ' No kind filter here: every b_linkman row whose parentno is the old number is moved to
        ' the new one.
        mySqlCmd = "update b_linkman set parentno=@NewNo where parentno=@OldNo"
        objSqladp.UpdateCommand = New SqlCommand(mySqlCmd, objSqlcnn)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@NewNo", Me.txtCustNo.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@OldNo", strNo.Trim())
        objSqladp.UpdateCommand.ExecuteNonQuery()
        Finally
            objSqlcnn.Close()
        End Try

        ' Reached only when all five updates ran. An exception lets the Finally close the
        ' connection and skips the log, the message and the key change.
        Mycls.WriteSqlLog(SystemLoginName, Date.Now, "对公司客户［" & txtLtdName.Text.ToString.Trim & "］进行修改")
        MsgBox("修改完成......", MsgBoxStyle.Information, "提示窗口")

        ' Makes the new number the key for any further save from this same open form. Keeping the
        ' old one would make the next "where ltdno=@OldNo" match no row.
        strNo = txtCustNo.Text.ToString.Trim
    End Sub
End Class
