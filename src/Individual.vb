Imports System.Data.SqlClient
''' <summary>
''' New individual customer. EditPopCust inherits this form: it overrides myDefaultValues to fill
''' the fields from custMang's selected row and SaveIndividual to update instead of insert.
''' </summary>
Public Class Individual
    Private myCls As New sqlset
    Private objSqlcnn As New SqlConnection
    Private objSqladp As New SqlDataAdapter
    Private objDs As New DataSet

    Private Sub Individual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The lists are bound before myDefaultValues, which selects in them by SelectedValue.
        ' Display and value are the same trimmed name, so SelectedValue and Text always agree.
        mySetCmb(cmbBMof, "select rtrim(bmname) as bmname from b_bm", "temp_bm", "bmname")
        mySetcmbYewu(cmbBMof.Text.ToString.Trim)
        mySetCmb(cmbDomain, "select rtrim(AreaName) as AreaName from b_Area", "temp_area", "AreaName")
        mySetCmb(cmbCustLui, "select rtrim(LuiName) as LuiName from b_lui", "temp_lui", "LuiName")
        mySetCmb(cmbCustWay, "select rtrim(HangYeName) as HangYeName from b_HangYe", "temp_hangye", "HangYeName")
        myDefaultValues()
    End Sub

    Private Sub mySetCmb(ByVal cmb As ComboBox, ByVal strSql As String, ByVal strTable As String, ByVal strField As String)
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqladp.SelectCommand = New SqlCommand(strSql, objSqlcnn)
        If Not objDs.Tables(strTable) Is Nothing Then objDs.Tables(strTable).Clear()
        objSqladp.Fill(objDs, strTable)
        cmb.DisplayMember = strField
        cmb.ValueMember = strField
        cmb.DataSource = objDs.Tables(strTable)
    End Sub

    ''' <summary>
    ''' The salesperson list holds only the chosen department's people.
    ''' </summary>
    Private Sub mySetcmbYewu(ByVal bmName As String)
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqladp.SelectCommand = New SqlCommand("select rtrim(ywName) as ywName from b_yewu where bmname=@bmname", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@bmname", bmName)
        If Not objDs.Tables("temp_yewu") Is Nothing Then objDs.Tables("temp_yewu").Clear()
        objSqladp.Fill(objDs, "temp_yewu")
        cmbOperationOf.DisplayMember = "ywName"
        cmbOperationOf.ValueMember = "ywName"
        cmbOperationOf.DataSource = objDs.Tables("temp_yewu")
        ' A refill of the bound table can leave nothing selected (seen under Mono), so the first
        ' salesperson is selected here; myDefaultValues may choose another.
        If cmbOperationOf.Items.Count > 0 Then cmbOperationOf.SelectedIndex = 0
    End Sub

    Private Sub cmbBMof_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBMof.SelectedValueChanged
        mySetcmbYewu(cmbBMof.Text.ToString.Trim)
    End Sub

    ''' <summary>
    ''' A new customer starts in the logged-in user's department, with the other lists unselected
    ''' and every box empty.
    ''' </summary>
    Public Overridable Sub myDefaultValues()
        cmbBMof.SelectedValue = SystemBM.Trim
        cmbDomain.SelectedIndex = -1
        cmbCustLui.SelectedIndex = -1
        cmbCustWay.SelectedIndex = -1
        cmbSource.Text = String.Empty
        cmbState.Text = String.Empty
        myClearText()
    End Sub

    Private Sub myClearText()
        txtCustNo.Text = String.Empty
        txtLinkmanName.Text = String.Empty
        txtAddress.Text = String.Empty
        txtTel1.Text = String.Empty
        txtTel2.Text = String.Empty
        txtFax1.Text = String.Empty
        txtFax2.Text = String.Empty
        txtPostNo.Text = String.Empty
        txtMail.Text = String.Empty
        txtHomePage.Text = String.Empty
        txtOpenBank.Text = String.Empty
        txtAccounts.Text = String.Empty
        txtRemark.Text = String.Empty
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Only the first missing value is reported and focused.
        If txtCustNo.Text.ToString.Trim = String.Empty Then
            MsgBox("请输入客户编号......", MsgBoxStyle.Information, "提示窗口") : txtCustNo.Focus()
        ElseIf txtLinkmanName.Text.ToString.Trim = String.Empty Then
            MsgBox("请输入客户姓名......", MsgBoxStyle.Information, "提示窗口") : txtLinkmanName.Focus()
        ElseIf cmbBMof.SelectedValue Is Nothing Then
            MsgBox("请选择一个所属部门......", MsgBoxStyle.Information, "提示窗口") : cmbBMof.Focus()
        ElseIf cmbOperationOf.SelectedValue Is Nothing Then
            MsgBox("请选择一个业务员......", MsgBoxStyle.Information, "提示窗口") : cmbOperationOf.Focus()
        ElseIf txtTel1.Text.ToString.Trim = String.Empty Then
            MsgBox("请输入一个电话......", MsgBoxStyle.Information, "提示窗口") : txtTel1.Focus()
        Else
            Try
                SaveIndividual()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, "提示窗口")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Inserts the customer. The right is checked here rather than in btnSave_Click, so the edit
    ''' form, opened under its own right, does not need this one.
    ''' </summary>
    Public Overridable Sub SaveIndividual()
        If myCls.myReadUserSet(SystemLoginName, myQx.CustMang.NewInfCust.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［新建个人客户］的权限......")
            End If
            Exit Sub
        End If
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqladp.SelectCommand = New SqlCommand("select LinkManNo from b_Individual where LinkManNo=@CustNo", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@CustNo", txtCustNo.Text.ToString.Trim)
        If Not objDs.Tables("b_Individual") Is Nothing Then objDs.Tables("b_Individual").Clear()
        objSqladp.Fill(objDs, "b_Individual")
        If objDs.Tables("b_Individual").Rows.Count > 0 Then
            MsgBox("此客户编号已存在......", vbCritical, "提示窗口")
            txtCustNo.Focus()
            Exit Sub
        End If

        ' BMof and OperationOf repeat bmName and ywName, as EditPopCust writes them.
        Dim TempText As String = "insert into b_Individual (bmName,ywName,LinkManNo,LinkManName,Address,Tel1,Tel2,Fax1,Fax2,PostNo,Mail,WebName,Domain,CustLui,CustWay,CustSource,CustState,OpenBank,Accounts,Remark,BMof,OperationOf) values (" & _
        "@bmName,@ywName,@CustNo,@CustName,@Address,@Tel1,@Tel2,@Fax1,@Fax2,@PostNo,@Mail,@WebName,@Domain,@CustLui,@CustWay,@CustSource,@CustState,@OpenBank,@Accounts,@Remark,@BMof,@OperationOf)"
        objSqladp.InsertCommand = New SqlCommand(TempText, objSqlcnn)
        With objSqladp.InsertCommand.Parameters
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
        End With
        objSqlcnn.Open()
        objSqladp.InsertCommand.ExecuteNonQuery()
        objSqlcnn.Close()

        myCls.WriteSqlLog(SystemLoginName, Date.Now, "新增个人客户［" & txtCustNo.Text.ToString.Trim & "］［" & txtLinkmanName.Text.ToString.Trim & "］")
        MsgBox("保存完成......", MsgBoxStyle.Information, "提示窗口")
        If Not My.Forms.m_custMang Is Nothing AndAlso Not My.Forms.m_custMang.IsDisposed Then custMang.getAllinf()
        ' Department, salesperson and the lists stay as they are for the next customer.
        myClearText()
        txtCustNo.Focus()
    End Sub

    Private Sub txtCustNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustNo.DoubleClick
        txtCustNo.Text = myCls.myGetNO("select max(cast(LinkManNo as int)) as ltdno from b_Individual where rtrim(ltrim(LinkManNo)) not like '%[^0-9]%'", infNoLong)
    End Sub

    Private Sub txtCustNo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustNo.MouseHover
        ToolTip.SetToolTip(txtCustNo, "双击此输入框，可以自动生成一个客户编号......")
    End Sub

    ''' <summary>
    ''' With no accept button, Enter in the multiline remark inserts a line break instead of saving.
    ''' </summary>
    Private Sub txtRemark_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRemark.GotFocus
        Me.AcceptButton = Nothing
    End Sub

    Private Sub txtRemark_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRemark.LostFocus
        Me.AcceptButton = Me.btnSave
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        myCls.MyHelp()
    End Sub
End Class
