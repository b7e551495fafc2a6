''' <summary>
''' Edits one individual customer picked in custMang's grid and writes the changes back to the
''' database. The constructor saves the selected row's customer number as the record key, and
''' myDefaultValues copies that row's cells into the inherited Individual controls. SaveIndividual
''' first rejects a number already used by a different record. It then updates b_Individual and
''' carries the new number and name into the b_bj, b_out and b_tel rows that hold the old number.
''' The grid must still have a selected row when the form is built and when the defaults load,
''' because both read SelectedRows.Item(0).
''' </summary>
Public Class EditPopCust
    Inherits Individual

    Dim Mycls As New sqlset
    Dim objSqlcnn As New SqlClient.SqlConnection
    Dim objSqlcmm As New SqlClient.SqlCommand
    Dim objSqladp As New SqlClient.SqlDataAdapter
    Dim objDs As New DataSet
    ''' <summary>
    ''' Mycls is declared above this field, so its initializer has already run when SqlCnnTxt is
    ''' read here.
    ''' </summary>
    Dim Cnntxt As String = Mycls.SqlCnnTxt
    ''' <summary>
    ''' Holds the customer number as it was loaded. Every WHERE clause uses it as the key, so the
    ''' record is still found after the user edits txtCustNo.
    ''' </summary>
    Dim strNo As String
    Public Sub New()
        Text = "个人客户修改"
        MaximizeBox = False
        MinimizeBox = False
        ' Reads column 2, the same cell myDefaultValues puts into txtCustNo. At least one selected
        ' row is needed, or Item(0) throws.
        strNo = custMang.dtgView.SelectedRows.Item(0).Cells(2).Value.ToString.Trim
    End Sub

    Public Overrides Sub myDefaultValues()
        ' Grid columns 0–19 map in order onto the controls. Columns 0, 1 and 12–14 go into combo
        ' boxes through SelectedValue, while columns 15 and 16 set the combo Text directly.
        cmbBMof.SelectedValue = custMang.dtgView.SelectedRows.Item(0).Cells(0).Value.ToString.Trim
        cmbOperationOf.SelectedValue = custMang.dtgView.SelectedRows.Item(0).Cells(1).Value.ToString.Trim
        txtCustNo.Text = custMang.dtgView.SelectedRows.Item(0).Cells(2).Value.ToString.Trim
        txtLinkmanName.Text = custMang.dtgView.SelectedRows.Item(0).Cells(3).Value.ToString.Trim
        txtAddress.Text = custMang.dtgView.SelectedRows.Item(0).Cells(4).Value.ToString.Trim
        txtTel1.Text = custMang.dtgView.SelectedRows.Item(0).Cells(5).Value.ToString.Trim
        txtTel2.Text = custMang.dtgView.SelectedRows.Item(0).Cells(6).Value.ToString.Trim
        txtFax1.Text = custMang.dtgView.SelectedRows.Item(0).Cells(7).Value.ToString.Trim
        txtFax2.Text = custMang.dtgView.SelectedRows.Item(0).Cells(8).Value.ToString.Trim
        txtPostNo.Text = custMang.dtgView.SelectedRows.Item(0).Cells(9).Value.ToString.Trim
        txtMail.Text = custMang.dtgView.SelectedRows.Item(0).Cells(10).Value.ToString.Trim
        txtHomePage.Text = custMang.dtgView.SelectedRows.Item(0).Cells(11).Value.ToString.Trim
        cmbDomain.SelectedValue = custMang.dtgView.SelectedRows.Item(0).Cells(12).Value.ToString.Trim
        cmbCustLui.SelectedValue = custMang.dtgView.SelectedRows.Item(0).Cells(13).Value.ToString.Trim
        cmbCustWay.SelectedValue = custMang.dtgView.SelectedRows.Item(0).Cells(14).Value.ToString.Trim
        cmbSource.Text = custMang.dtgView.SelectedRows.Item(0).Cells(15).Value.ToString.Trim
        cmbState.Text = custMang.dtgView.SelectedRows.Item(0).Cells(16).Value.ToString.Trim
        txtOpenBank.Text = custMang.dtgView.SelectedRows.Item(0).Cells(17).Value.ToString.Trim
        txtAccounts.Text = custMang.dtgView.SelectedRows.Item(0).Cells(18).Value.ToString.Trim
        txtRemark.Text = custMang.dtgView.SelectedRows.Item(0).Cells(19).Value.ToString.Trim
    End Sub


    '保存
    Public Overrides Sub SaveIndividual()
        ' ConnectionString cannot be assigned while the connection is open, so any connection left
        ' open is closed first.
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = Cnntxt
        ' Excluding the old number lets an unchanged number pass. For example, with old and new
        ' both "P001" the query returns no rows. If the user types "P002" and another record
        ' already uses it, one row comes back and the save stops.
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select LinkManNo from b_Individual where LinkManNo=@CustNo and linkmanno<>@OldNo", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@CustNo", txtCustNo.Text.ToString.Trim)
        objSqladp.SelectCommand.Parameters.AddWithValue("@OldNo", strNo.Trim)
        ' Fill appends into an existing table, so rows from an earlier save attempt are cleared
        ' first. Otherwise an old duplicate hit would block every later save.
        If Not objDs.Tables("b_Individual") Is Nothing Then
            objDs.Tables("b_Individual").Clear()
        End If
        ' Opening the connection here keeps it open after Fill, which the ExecuteNonQuery calls
        ' below need.
        objSqlcnn.Open()
        objSqladp.Fill(objDs, "b_Individual")
        If objDs.Tables("b_Individual").Rows.Count > 0 Then
            MsgBox("此客户编号已存在......", vbCritical, "提示窗口")
            txtCustNo.Focus()
            objSqlcnn.Close()
            ' Nothing has been written yet, so leaving here changes no table.
            Exit Sub
        End If
        ' The row is matched on @OldNo rather than @CustNo, so changing the customer number
        ' renames the existing record instead of missing it.
        Dim TempText As String = "update b_Individual set bmName=@bmName,ywName=@ywName,LinkManNo=@CustNo,LinkManName=@CustName,Address=@Address,Tel1=@Tel1,Tel2=@Tel2,Fax1=@Fax1,Fax2=@Fax2,PostNo=@PostNo,Mail=@Mail,WebName=@WebName,Domain=@Domain,CustLui=@CustLui,CustWay=@CustWay,CustSource=@CustSource,CustState=@CustState,OpenBank=@OpenBank,Accounts=@Accounts,Remark=@Remark,BMof=@BMof,OperationOf=@OperationOf where LinkManNo=@OldNo"
        objSqladp.UpdateCommand = New SqlClient.SqlCommand(TempText, objSqlcnn)
        With objSqladp.UpdateCommand.Parameters
            .AddWithValue("@bmName", cmbBMof.Text.ToString.Trim)
            .AddWithValue("@ywName", cmbOperationOf.Text.ToString.Trim)
            .AddWithValue("@CustNo", txtCustNo.Text.ToString.Trim)
            .AddWithValue("@CustName", txtLinkmanName.Text.ToString.Trim)
            .AddWithValue("@Address", txtAddress.Text.ToString.Trim)
            .AddWithValue("@Tel1", txtTel1.Text.ToString.Trim)
            .AddWithValue("@Tel2", txtTel2.Text.ToString.Trim)
            .AddWithValue("@Fax1", txtFax1.Text.ToString.Trim)
            .AddWithValue("@Fax2", txtFax2.Text.ToString.Trim)
            .AddWithValue("@PostNo", txtPostNo.Text.ToString.Trim)
            .AddWithValue("@Mail", txtMail.Text.ToString.Trim)
            .AddWithValue("@WebName", txtHomePage.Text.ToString.Trim)
            .AddWithValue("@Domain", cmbDomain.Text.ToString.Trim)
            .AddWithValue("@CustLui", cmbCustLui.Text.ToString.Trim)
            .AddWithValue("@CustWay", cmbCustWay.Text.ToString.Trim)
            .AddWithValue("@CustSource", cmbSource.Text.ToString.Trim)
            .AddWithValue("@CustState", cmbState.Text.ToString.Trim)
            .AddWithValue("@OpenBank", txtOpenBank.Text.ToString.Trim)
            .AddWithValue("@Accounts", txtAccounts.Text.ToString.Trim)
            .AddWithValue("@Remark", txtRemark.Text.ToString.Trim)
            .AddWithValue("@BMof", cmbBMof.Text.ToString.Trim)
            .AddWithValue("@OperationOf", cmbOperationOf.Text.ToString.Trim)
            .AddWithValue("@OldNo", strNo.Trim)
        End With
        ' The adapter only holds the command; it is run directly on the open connection, not
        ' through DataAdapter.Update.
        objSqladp.UpdateCommand.ExecuteNonQuery()

        ' Moves quote rows to the new number and name. The 客户类别 filter limits the change to
        ' individual customers, so rows for other customer types that share the number stay as
        ' they are.
        TempText = "update b_bj set 客户编号=@CustNo,收货单位=@CustName where 客户编号=@OldNo  and 客户类别='个人客户'"
        objSqladp.UpdateCommand = New SqlClient.SqlCommand(TempText, objSqlcnn)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@CustNo", txtCustNo.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@CustName", txtLinkmanName.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@OldNo", strNo.Trim)
        objSqladp.UpdateCommand.ExecuteNonQuery()

        TempText = "update b_out set 客户编号=@CustNo,收货单位=@CustName where 客户编号=@OldNo  and 客户类别='个人客户'"
        objSqladp.UpdateCommand = New SqlClient.SqlCommand(TempText, objSqlcnn)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@CustNo", txtCustNo.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@CustName", txtLinkmanName.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@OldNo", strNo.Trim)
        objSqladp.UpdateCommand.ExecuteNonQuery()

        ' b_tel marks individual customers with a different literal, CustLui='个人类型', so this
        ' filter differs from the two updates above.
        TempText = "update b_tel set CustNo=@CustNo,CustName=@CustName where CustNO=@OldNo and CustLui='个人类型'"
        objSqladp.UpdateCommand = New SqlClient.SqlCommand(TempText, objSqlcnn)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@CustNo", txtCustNo.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@CustName", txtLinkmanName.Text.ToString.Trim)
        objSqladp.UpdateCommand.Parameters.AddWithValue("@OldNo", strNo.Trim)
        objSqladp.UpdateCommand.ExecuteNonQuery()

        ' The log entry records the login name, the time, and the customer's new number and name.
        objSqlcnn.Close()
        Mycls.WriteSqlLog(Module1.SystemLoginName, Date.Now, "个人客户［" & txtCustNo.Text.ToString.Trim & "］［" & txtLinkmanName.Text.ToString.Trim & "］的修改")
        MsgBox("修改完成......", vbInformation, "提示窗口")
    End Sub

End Class
