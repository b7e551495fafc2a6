''' <summary>
''' Edits one outgoing-goods document: header fields for customer, department, payment method,
''' salesperson and receiver, plus item lines held in the in-memory DataTable "temp_table" that the
''' grid dtgView is bound to. All database work shares one connection, one adapter and one DataSet;
''' each helper closes and reopens the connection and refills its own named scratch table, so
''' helpers never read each other's results. Load binds the lookup lists, then myNewDan resets the
''' form with a number from myGetNO and a fresh table from myDataset. Grid edits recompute amounts
''' and the total. Saving runs myFormatDataRow, myValidating and mySeekNo, then either inserts the
''' lines or deletes and reinserts them inside objTrans.
''' </summary>
Public Class out

    ''' <summary>
    ''' Supplies the connection string, permission checks, SQL logging, printer setup and help used
    ''' throughout the form.
    ''' </summary>
    Private myCls As New sqlset
    ''' <summary>
    ''' Built with SystemBM and used for previous/next navigation (getRows, NextRecord,
    ''' PreviousRecord, Text, Top, Bottom); refreshed after each save or void so navigation sees the
    ''' change.
    ''' </summary>
    Private myTable As New recn(SystemBM)
    ''' <summary>
    ''' Shared by every query; helpers close it before resetting ConnectionString because the
    ''' property can only be changed while the connection is closed.
    ''' </summary>
    Private objSqlcnn As New SqlClient.SqlConnection
    Private objSqlcmm As New SqlClient.SqlCommand
    Private objSqladp As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Holds every scratch table by name (temp_bm, temp_yw, temp_fkfs, temp_ltd, temp_dd, temp_get,
    ''' temp_danno, temp_newtable) as well as the grid's temp_table.
    ''' </summary>
    Private objDs As New DataSet
    ''' <summary>
    ''' Set only during a replace-save. mySaveInsert and myDeleteWhereDanNO check it so they neither
    ''' reopen the connection, which would end the pending transaction, nor run outside it.
    ''' </summary>
    Private objTrans As SqlClient.SqlTransaction

#Region "窗体的基本功能区"
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Me.Close()
    End Sub
    Private Sub out_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the shared connection, which each helper leaves open after use.
        objSqlcnn.Close()
    End Sub

#Region "部门下拉列表"
    ''' <summary>
    ''' Binds cmbBM to the department names, selects the login department SystemBM and disables the
    ''' list, so every document is issued by that department.
    ''' </summary>
    Private Sub mySetCmbBM()
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If

        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()

        objSqladp.SelectCommand = New SqlClient.SqlCommand(" select bmName from b_bm", objSqlcnn)

        ' Fill appends to an existing table of the same name, so the old rows are cleared first;
        ' otherwise each call would duplicate the list.
        If objDs.Tables("temp_bm") IsNot Nothing Then
            objDs.Tables("temp_bm").Clear()
        End If

        objSqladp.Fill(objDs, "temp_bm")
        Me.cmbBM.DataSource = objDs.Tables("temp_bm")
        Me.cmbBM.DisplayMember = "bmName"
        Me.cmbBM.ValueMember = "bmName"
        Me.cmbBM.SelectedValue = SystemBM
        ' Mono matches SelectedValue exactly, where .NET's DataView ignores bmName's nchar(10) padding.
        If Me.cmbBM.SelectedIndex < 0 Then Me.cmbBM.SelectedIndex = Me.cmbBM.FindStringExact(SystemBM.PadRight(10))
        Me.cmbBM.Enabled = False
    End Sub
    ''' <summary>
    ''' Loads the salespeople of the department shown in cmbBM into cmbYeWu. Load calls it directly
    ''' after mySetCmbBM, because it reads the department that call selected.
    ''' </summary>
    Private Sub cmbBM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBM.LostFocus
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If

        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()

        objSqladp.SelectCommand = New SqlClient.SqlCommand("select ywName,ywNo from  b_yewu where bmName=@bmName", objSqlcnn)
        ' The value is trimmed because bmName is stored padded, as the lookup in mySetCmbBM shows.
        objSqladp.SelectCommand.Parameters.AddWithValue("@bmName", Me.cmbBM.SelectedValue.ToString.Trim)

        If objDs.Tables("temp_yw") IsNot Nothing Then
            objDs.Tables("temp_yw").Clear()
        End If

        objSqladp.Fill(objDs, "temp_yw")
        Me.cmbYeWu.DataSource = objDs.Tables("temp_yw")
        Me.cmbYeWu.DisplayMember = "ywName"
        ' ywNo is fetched but only ywName is bound, so the document stores the salesperson's name.
        Me.cmbYeWu.ValueMember = "ywName"
    End Sub
#End Region

#Region "设置客户的类型"
    ''' <summary>
    ''' Binds cmbFCFS to every row of b_FKFS, showing and storing the column "name".
    ''' </summary>
    Private Sub mySetfkfs()
        '收款方式
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt()
        objSqlcnn.Open()

        objSqladp.SelectCommand = New SqlClient.SqlCommand("select * from b_FKFS", objSqlcnn)
        If Not objDs.Tables("temp_fkfs") Is Nothing Then   '如果能循环到这里说明以前已经添加过table了 
            objDs.Tables("temp_fkfs").Clear()
        End If

        objSqladp.Fill(objDs, "temp_fkfs") '填充数据 

        Me.cmbFCFS.DataSource = objDs.Tables("temp_fkfs")
        Me.cmbFCFS.DisplayMember = "name"
        Me.cmbFCFS.ValueMember = "name"
    End Sub
    ''' <summary>
    ''' The order matters: the department must be selected before the salesperson query reads it,
    ''' and myNewDan runs last because it blanks the combo texts that the bindings just set.
    ''' </summary>
    Private Sub out_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mySetfkfs()
        mySetCmbBM()
        cmbBM_LostFocus(sender, e)
        cmbLui.Text = "公司客户"
        myNewDan()
    End Sub
#End Region
#End Region

#Region "自定义函数"

#Region "新开单据"
    ''' <summary>
    ''' Resets the form to a blank document: clears the customer, assigns the next number, rebuilds
    ''' the grid table with one empty line and zeroes the total.
    ''' </summary>
    Private Sub myNewDan()        'txtCustNO 客户编号            txtCustName 客户名称              txtNO 单号            txtJE 金额
        txtCustNO.Text = String.Empty
        txtCustName.Text = String.Empty
        ' The number depends only on the login department, so it can be computed before the grid
        ' is rebuilt.
        txtNO.Text = myGetNO()
        myDataset()
        txtJE.Text = 0
        ' Nothing, unlike "", also drops a list's selection, which Mono kept, so picking that item
        ' again showed nothing. A bound list's first drop moves it back to its first row, so twice.
        cmbFCFS.Text = Nothing : cmbFCFS.Text = Nothing
        cmbZhaiYao.Text = Nothing
        cmbYeWu.Text = Nothing : cmbYeWu.Text = Nothing    '业务员
        cmbShouHuoRen.Text = String.Empty
        cmbLui.Text = "公司客户"
        ' Gives the user an empty line to type into; if it stays blank, myFormatDataRow drops it
        ' before validation.
        objDs.Tables("temp_table").Rows.Add()
    End Sub
#End Region

#Region "单位客户取得焦点时显示确定按钮"
    ''' <summary>
    ''' Every GotFocus handler below routes through mySetBtn, so the choose button tracks whichever
    ''' control has focus.
    ''' </summary>
    Private Sub txtCustNO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustNO.GotFocus
        mySetBtn()
    End Sub
#End Region

#Region "如何跳到txtCustNO时自动获得客户编号中的名称"
    ''' <summary>
    ''' Resolves a typed customer number to a name. cmbLui decides the table: b_ltd for company
    ''' customers, b_individual for individual customers. A hit fills the name and clears both error
    ''' marks; a miss blanks the name and marks the number.
    ''' </summary>
    Private Sub txtCustNO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustNO.LostFocus
        ' An empty number is only flagged; no query runs and the name is left as it was.
        If txtCustNO.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtCustNO, "请输入客户编号......")
            Exit Sub
        End If

        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt()
        objSqlcnn.Open()

        If Not objDs.Tables("temp_ltd") Is Nothing Then   '如果能循环到这里说明以前已经添加过table了 
            objDs.Tables("temp_ltd").Clear()
        End If

        ' Only these two type texts run a query; with any other text the connection is opened but
        ' both boxes keep their contents.
        If Me.cmbLui.Text.ToString.Trim = "公司客户" Then
            objSqladp.SelectCommand = New SqlClient.SqlCommand("select LtdNO,LtdName from b_ltd where LtdNO=@custNO", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@custNO", Me.txtCustNO.Text.ToString.Trim)
            objSqladp.Fill(objDs, "temp_ltd")
            If objDs.Tables("temp_ltd").Rows.Count > 0 Then
                ' If several rows match, the first returned row supplies the name.
                Me.txtCustName.Text = objDs.Tables("temp_ltd").Rows(0).Item("ltdname").ToString.Trim
                ErrPro.SetError(Me.txtCustNO, "")
                ErrPro.SetError(Me.txtCustName, "")
            Else
                ErrPro.SetError(Me.txtCustNO, "此公司客户编号不存在，请重新输入...")
                Me.txtCustName.Text = ""
            End If
        ElseIf Me.cmbLui.Text.ToString.Trim = "个人客户" Then
            objSqladp.SelectCommand = New SqlClient.SqlCommand("select LinkManNO,LinkManName from b_individual where LinkManNO=@custNO", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@custNO", Me.txtCustNO.Text.ToString.Trim)
            objSqladp.Fill(objDs, "temp_ltd")
            If objDs.Tables("temp_ltd").Rows.Count > 0 Then
                Me.txtCustName.Text = objDs.Tables("temp_ltd").Rows(0).Item("linkmanname").ToString.Trim
                ErrPro.SetError(Me.txtCustNO, "")
                ErrPro.SetError(Me.txtCustName, "")
            Else
                ErrPro.SetError(Me.txtCustNO, "此个人客户编号不存在，请重新输入......")
                Me.txtCustName.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirror of txtCustNO_LostFocus that goes from name to number. Names need not be unique, so
    ''' with duplicates the first row returned decides which customer number is filled in.
    ''' </summary>
    Private Sub txtCustName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustName.LostFocus
        If txtCustName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtCustName, "请输入客户名称......")
            Exit Sub
        End If

        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt()
        objSqlcnn.Open()

        If Not objDs.Tables("temp_ltd") Is Nothing Then   '如果能循环到这里说明以前已经添加过table了 
            objDs.Tables("temp_ltd").Clear()
        End If

        If Me.cmbLui.Text.ToString.Trim = "公司客户" Then
            objSqladp.SelectCommand = New SqlClient.SqlCommand("select LtdNO,LtdName from b_ltd where LtdName=@custName", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@custName", Me.txtCustName.Text.ToString.Trim)
            objSqladp.Fill(objDs, "temp_ltd")
            If Me.objDs.Tables("temp_ltd").Rows.Count > 0 Then
                Me.txtCustNO.Text = objDs.Tables("temp_ltd").Rows(0).Item("ltdno").ToString.Trim
                ErrPro.SetError(Me.txtCustNO, "")
                ErrPro.SetError(Me.txtCustName, "")
            Else
                ErrPro.SetError(Me.txtCustName, "此公司客户名称不存在，请重新输入......")
                Me.txtCustNO.Text = ""
            End If
        ElseIf Me.cmbLui.Text.ToString.Trim = "个人客户" Then
            objSqladp.SelectCommand = New SqlClient.SqlCommand("select LinkManNO,LinkManName from b_individual where LinkManName=@custName", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@custName", Me.txtCustName.Text.ToString.Trim)
            objSqladp.Fill(objDs, "temp_ltd")
            If Me.objDs.Tables("temp_ltd").Rows.Count > 0 Then
                Me.txtCustNO.Text = objDs.Tables("temp_ltd").Rows(0).Item("linkmanno").ToString.Trim
                ErrPro.SetError(Me.txtCustNO, "")
                ErrPro.SetError(Me.txtCustName, "")
            Else
                ErrPro.SetError(Me.txtCustName, "此个人客户名称不存在，请重新输入......")
                Me.txtCustNO.Text = ""
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Changing the customer type re-checks what was already typed against the other table. The
    ''' number wins: the name lookup runs only when the number box is empty.
    ''' </summary>
    Private Sub cmbLui_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLui.SelectedIndexChanged
        If Me.txtCustNO.Text.ToString.Trim <> String.Empty Then
            txtCustNO_LostFocus(sender, e)
            Exit Sub
        End If
        If Me.txtCustName.Text.ToString.Trim <> String.Empty Then
            txtCustName_LostFocus(sender, e)
            Exit Sub
        End If
    End Sub

#Region "获取单号"
    ''' <summary>
    ''' Builds the next document number for the login department from the highest stored number. The
    ''' stored text is incremented as a number and then left-padded with zeros to its old length.
    ''' Example: "0100000123" has length 10; CDbl plus one gives 100000124, which is 9 characters,
    ''' so one "0" is prefixed, giving "0100000124".
    ''' </summary>
    Private Function myGetNO() As String
        Dim strga As String = "select  max(单号) as 单号  from b_out WHERE 发货单位=@bm"

        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt()
        objSqlcnn.Open()

        If Not objDs.Tables("temp_dd") Is Nothing Then   '如果能循环到这里说明以前已经添加过table了 
            objDs.Tables("temp_dd").Clear()
        End If

        objSqladp.SelectCommand = New SqlClient.SqlCommand(strga, objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@bm", SystemBM)
        objSqladp.Fill(objDs, "temp_dd")

        Dim strNO As String = ""
        ' MAX without GROUP BY returns one row even when the department has no documents; its
        ' value is then DBNull, which ToString turns into an empty string, so the branch below
        ' supplies the first number.
        If objDs.Tables("temp_dd").Rows.Count > 0 Then
            strNO = objDs.Tables("temp_dd").Rows(0).Item("单号").ToString.Trim
            If strNO.ToString.Trim <> String.Empty Then
                Dim intll As Integer
                Dim tlenth As Integer = strNO.Length

                strNO = CDbl(strNO) + 1
                ' Math.Max keeps the pad count from going negative when the increment adds a
                ' digit, e.g. "99" becomes "100" with nothing prefixed.
                intll = Math.Max(0, tlenth - strNO.Length)
                strNO = Strings.Left("0000000000", intll) & strNO
            Else
                ' First number for a department: its two-character prefix followed by eight zeros,
                ' which also satisfies the prefix check in myValidating and txtNO_TextChanged.
                strNO = SystemBMNO & "00000000"
            End If
        End If
        Return strNO
    End Function
#End Region

#Region "数据集"
    ''' <summary>
    ''' Drops and recreates temp_table, so the grid always has exactly these six columns in this
    ''' order. CellEndEdit, the lookup helpers and the choose button address cells by position: 0
    ''' code, 1 name/spec, 2 unit, 3 quantity, 4 unit price, 5 amount.
    ''' </summary>
    Private Sub myDataset()
        If objDs.Tables("temp_table") IsNot Nothing Then
            objDs.Tables("temp_table").Clear()
            objDs.Tables.Remove("temp_table")
        End If

        Dim tbl As New DataTable("temp_table")
        tbl.Columns.Add("编号", Type.GetType("System.String"))
        tbl.Columns("编号").MaxLength = 10
        tbl.Columns.Add("品名规格", Type.GetType("System.String"))
        tbl.Columns("品名规格").MaxLength = 30
        tbl.Columns.Add("单位", Type.GetType("System.String"))
        tbl.Columns("单位").MaxLength = 8
        tbl.Columns.Add("数量", Type.GetType("System.Double"))
        ' Zero defaults give new rows numbers instead of DBNull, so the comparisons with 0 in
        ' myFormatDataRow, myValidating and mySumJE work on untouched rows.
        tbl.Columns("数量").DefaultValue = 0
        tbl.Columns.Add("单价", Type.GetType("System.Double"))
        tbl.Columns("单价").DefaultValue = 0
        tbl.Columns.Add("金额", Type.GetType("System.Double"))
        tbl.Columns("金额").DefaultValue = 0.0

        objDs.Tables.Add(tbl)

        ' Rebinding is needed because the table object is new each time.
        dtgView.DataSource = objDs.Tables("temp_table")

        ' Freezing column 2 also freezes the columns to its left, so code, name and unit stay
        ' visible while scrolling.
        dtgView.Columns(2).Frozen = True
    End Sub
#End Region
#End Region

#Region "增加出货记录"
    ''' <summary>
    ''' Adds an empty line; its numeric cells take the zero defaults set in myDataset.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        objDs.Tables("temp_table").Rows.Add()
    End Sub
#End Region

#Region "单元格编辑域中取得焦点会触发的时间"
    ''' <summary>
    ''' Recomputes a line after a cell edit. Editing quantity or price sets amount = quantity ×
    ''' price; editing amount sets price = amount ÷ quantity. Editing code or name looks the product
    ''' up. The total is refreshed in every case.
    ''' </summary>
    Private Sub dtgView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgView.CellEndEdit
        If e.ColumnIndex >= 3 AndAlso e.ColumnIndex <= 5 Then
            For c As Integer = 3 To 5
                ' Blank numeric cells are turned into 0 first, so the arithmetic below never sees
                ' Nothing or DBNull.
                If dtgView.Rows(e.RowIndex).Cells(c).Value Is Nothing OrElse IsDBNull(dtgView.Rows(e.RowIndex).Cells(c).Value) Then dtgView.Rows(e.RowIndex).Cells(c).Value = 0
            Next
        End If
        If e.ColumnIndex = 3 Or e.ColumnIndex = 4 Then
            ' Example: quantity 4 and price 2.5 give amount 10.
            dtgView.Rows(e.RowIndex).Cells(5).Value = dtgView.Rows(e.RowIndex).Cells(3).Value * dtgView.Rows(e.RowIndex).Cells(4).Value
            If dtgView.Rows(e.RowIndex).Cells(3).Value = 0 Then
                dtgView.Rows(e.RowIndex).Cells(3).ErrorText = "此数量不能为０..."
            Else
                dtgView.Rows(e.RowIndex).Cells(3).ErrorText = ""
            End If

        ElseIf e.ColumnIndex = 5 Then
            ' Example: amount 10 with quantity 4 gives price 2.5. With quantity 0 the division is
            ' skipped, the price keeps its old value and the quantity cell is flagged.
            If dtgView.Rows(e.RowIndex).Cells(3).Value <> 0 Then
                dtgView.Rows(e.RowIndex).Cells(3).ErrorText = ""
                dtgView.Rows(e.RowIndex).Cells(4).Value = dtgView.Rows(e.RowIndex).Cells(5).Value / dtgView.Rows(e.RowIndex).Cells(3).Value
            Else
                dtgView.Rows(e.RowIndex).Cells(3).ErrorText = "此数量不能为０..."
            End If

        ElseIf e.ColumnIndex = 0 Then
            myGetDataFromNO(e.RowIndex, e.ColumnIndex)
        ElseIf e.ColumnIndex = 1 Then
            myGetDataFormName(e.RowIndex, e.ColumnIndex)
        End If
        ' Runs after lookups too, so the total stays in step even when only code or name changed.
        mySumJE()
    End Sub
#End Region

#Region "通过编号取产品名称和单位"
    ''' <summary>
    ''' Looks up the code typed in column col (0) and fills the name in col+1 and the unit in col+2.
    ''' On a miss both are blanked so a previous product's values cannot remain beside a wrong code.
    ''' </summary>
    Private Sub myGetDataFromNO(ByVal row As Integer, ByVal col As Integer)
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If

        objSqlcnn.ConnectionString = myCls.SqlCnnTxt()
        objSqlcnn.Open()

        ' The cell value is trimmed before use, so surrounding spaces do not stop a match.
        Dim str As String = dtgView.Rows(row).Cells(col).Value.ToString.Trim

        objSqladp.SelectCommand = New SqlClient.SqlCommand("select chanNo,ChanName,DW from b_chanbase where ChanNO=@chanNO", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@chanNO", str)

        If Not objDs.Tables("temp_get") Is Nothing Then   '如果能循环到这里说明以前已经添加过table了 
            objDs.Tables("temp_get").Clear()
        End If

        objSqladp.Fill(objDs, "temp_get")

        If objDs.Tables("temp_get").Rows.Count > 0 Then
            dtgView.Rows(row).Cells(col + 1).Value = objDs.Tables("temp_get").Rows(0).Item("ChanName").ToString.Trim
            dtgView.Rows(row).Cells(col + 2).Value = objDs.Tables("temp_get").Rows(0).Item("DW").ToString.Trim
            dtgView.Rows(row).Cells(col).ErrorText = ""
            dtgView.Rows(row).Cells(col + 1).ErrorText = ""
        Else
            dtgView.Rows(row).Cells(col + 1).Value = String.Empty
            dtgView.Rows(row).Cells(col + 2).Value = String.Empty
            dtgView.Rows(row).Cells(col).ErrorText = "此产品编号不存在......"
            dtgView.Rows(row).Cells(col + 1).ErrorText = ""
        End If
    End Sub
#End Region
#Region "通过名称取产品编号和单位"
    ''' <summary>
    ''' Reverse of myGetDataFromNO for column col (1): the name fills the code in col-1 and the unit
    ''' in col+1. With duplicate names the first row returned wins.
    ''' </summary>
    Private Sub myGetDataFormName(ByVal row As Integer, ByVal col As Integer)
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If

        objSqlcnn.ConnectionString = myCls.SqlCnnTxt()
        objSqlcnn.Open()

        Dim str As String = dtgView.Rows(row).Cells(col).Value.ToString.Trim

        objSqladp.SelectCommand = New SqlClient.SqlCommand("select chanNo,ChanName,DW from b_chanbase where ChanName=@chanName", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@chanName", str)

        If Not objDs.Tables("temp_get") Is Nothing Then   '如果能循环到这里说明以前已经添加过table了 
            objDs.Tables("temp_get").Clear()
        End If

        objSqladp.Fill(objDs, "temp_get")

        If objDs.Tables("temp_get").Rows.Count > 0 Then
            dtgView.Rows(row).Cells(col - 1).Value = objDs.Tables("temp_get").Rows(0).Item("channo").ToString.Trim
            dtgView.Rows(row).Cells(col + 1).Value = objDs.Tables("temp_get").Rows(0).Item("DW").ToString.Trim
            dtgView.Rows(row).Cells(col).ErrorText = ""
            dtgView.Rows(row).Cells(col - 1).ErrorText = ""
        Else
            dtgView.Rows(row).Cells(col - 1).Value = String.Empty
            dtgView.Rows(row).Cells(col + 1).Value = String.Empty
            dtgView.Rows(row).Cells(col).ErrorText = "此产品名称不存在......"
            dtgView.Rows(row).Cells(col - 1).ErrorText = ""
        End If
    End Sub
#End Region

#Region "选择"
    ''' <summary>
    ''' Opens a pick dialog that depends on focus. A customer field opens selecust and then re-runs
    ''' the number lookup, so the name reflects whatever number the box holds once the dialog
    ''' closes. A grid selection in the code or name column opens selebase.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        If txtCustNO.Focused = True Or cmbLui.Focused = True Or txtCustName.Focused = True Then
            selecust.ShowDialog()
            txtCustNO_LostFocus(sender, e)
        ElseIf dtgView.SelectedCells.Count > 0 Then
            If dtgView.SelectedCells(0).ColumnIndex < 2 Then
                selebase.ShowDialog()
                ' Reloads the cell being edited from the underlying value after the modal dialog,
                ' then clears the error marks on the code, name and unit cells of that row.
                dtgView.RefreshEdit()
                Dim rowl As Integer = dtgView.SelectedCells(0).RowIndex
                dtgView.Rows(rowl).Cells(0).ErrorText = ""
                dtgView.Rows(rowl).Cells(1).ErrorText = ""
                dtgView.Rows(rowl).Cells(2).ErrorText = ""
            End If
        End If
    End Sub
#End Region

#Region "出现数据错误"
    ''' <summary>
    ''' Raised when typed text cannot convert to the column type, e.g. letters in the Double
    ''' quantity column; the edit is cancelled so the cell keeps its previous value.
    ''' </summary>
    Private Sub dtgView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dtgView.DataError
        MsgBox(e.Exception.Message & vbCr & "为数字类型的字符。", MsgBoxStyle.Critical, "提示窗口")
        dtgView.CancelEdit()
    End Sub
#End Region

#Region "设置栏目选择按钮的状态"
    ''' <summary>
    ''' Enables the choose button only while customer type, number, name or the grid has focus, the
    ''' controls that ToolStripButton11_Click handles; focus on any other control disables it.
    ''' </summary>
    Private Sub mySetBtn()
        If cmbLui.Focused = True Then
            Me.ToolStripButton11.Enabled = True
        ElseIf txtCustNO.Focused = True Then
            Me.ToolStripButton11.Enabled = True
        ElseIf txtCustName.Focused = True Then
            Me.ToolStripButton11.Enabled = True
        ElseIf dtgView.Focused = True Then   '单元焦点
            Me.ToolStripButton11.Enabled = True
        Else
            Me.ToolStripButton11.Enabled = False
        End If
    End Sub
    Private Sub cmbLui_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLui.GotFocus
        mySetBtn()
    End Sub
    Private Sub dtgView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgView.GotFocus
        mySetBtn()
    End Sub
#End Region

#Region "新开单据"
    ''' <summary>
    ''' Requires the new-document permission. When the check fails and no main-form instance exists,
    ''' the click does nothing; otherwise the form is reset.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.OutMang.NewOut.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［新开销售单据］的权限......")
                Exit Sub
            End If
        Else
            Me.ToolStrip1.Focus()
            myNewDan()
        End If
    End Sub
    Private Sub txtCustName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustName.GotFocus
        mySetBtn()
    End Sub
    Private Sub txtJE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJE.GotFocus
        mySetBtn()
    End Sub
    Private Sub cmbFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFCFS.GotFocus
        mySetBtn()
    End Sub
    Private Sub cmbZhaiYao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbZhaiYao.GotFocus
        mySetBtn()
    End Sub
    Private Sub txtNO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        mySetBtn()
    End Sub
    Private Sub dtp1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp1.GotFocus
        mySetBtn()
    End Sub
    Private Sub cmbBM_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBM.GotFocus
        mySetBtn()
    End Sub
    Private Sub cmbYeWu_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbYeWu.GotFocus
        mySetBtn()
    End Sub
    Private Sub cmbShouHuoRen_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbShouHuoRen.GotFocus
        mySetBtn()
    End Sub
    Private Sub 选择SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 选择SToolStripMenuItem.Click
        ToolStripButton11_Click(sender, e)
    End Sub
#End Region

#Region "删除本行和当前行"
    ''' <summary>
    ''' With whole rows selected, every selected row is deleted; otherwise the row of the first
    ''' selected cell is. Afterwards the edit view and the total are refreshed.
    ''' </summary>
    Private Sub ToolStripButton3_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.ButtonClick
        ToolStrip1.Focus()
        If dtgView.SelectedRows.Count > 0 Then
            myDeleSelectRow()
        Else
            myDeleSelectCell()
        End If
        dtgView.RefreshEdit()
        mySumJE()
    End Sub
    Private Sub myDeleSelectCell()
        If dtgView.SelectedCells.Count > 0 Then
            If MessageBox.Show("确定要删除当前选择的行吗？......", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                ' Only the row of the first selected cell is removed, even when cells in several
                ' rows are selected.
                Dim rowNew As Integer = dtgView.SelectedCells(0).RowIndex
                ' Mono's Rows.Remove leaves a bound row's DataRow in the table; deleting it through its
                ' DataRowView removes both, as Rows.Remove does on .NET.
                CType(dtgView.Rows(rowNew).DataBoundItem, DataRowView).Delete()
            End If
        Else
            MsgBox("没有选择要删除的记录.......", MsgBoxStyle.Information, "提示窗口")
        End If
    End Sub
    ''' <summary>
    ''' Asks once, then deletes each selected row through its DataRowView; rows added in memory and
    ''' never accepted leave the table entirely when deleted.
    ''' </summary>
    Private Sub myDeleSelectRow()
        If MessageBox.Show("确定要删除当前选择的行吗？......", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Dim dgvR As System.Windows.Forms.DataGridViewRow
            If dtgView.SelectedRows.Count > 0 Then
                For Each dgvR In dtgView.SelectedRows
                    CType(dgvR.DataBoundItem, DataRowView).Delete()
                Next
            End If
        End If
    End Sub
    Private Sub 删除当前行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除当前行ToolStripMenuItem.Click
        ToolStripButton3_ButtonClick(sender, e)
    End Sub
    Private Sub 删除选择的行DToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除选择的行DToolStripMenuItem.Click
        ToolStripButton3_ButtonClick(sender, e)
    End Sub
#End Region

#Region "开单"
    ''' <summary>
    ''' Same permission check and reset as ToolStripButton1_Click.
    ''' </summary>
    Private Sub 开单NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 开单NToolStripMenuItem.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.OutMang.NewOut.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［新开销售单据］的权限......")
                Exit Sub
            End If
        Else
            Me.ToolStrip1.Focus()
            myNewDan()
        End If
    End Sub
    Private Sub 增加新行EToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 增加新行EToolStripMenuItem.Click
        ToolStripButton2_Click(sender, e)
    End Sub
#End Region

#Region "求和"
    ''' <summary>
    ''' Sums the amount column over all rows of temp_table and shows it in currency format for the
    ''' current culture, e.g. lines of 10 and 2.5 give 12.5 formatted as money.
    ''' </summary>
    Private Sub mySumJE()
        If objDs.Tables("temp_table") Is Nothing Then
            Exit Sub
        End If
        Dim je As Double
        Dim dRow As DataRow
        For Each dRow In objDs.Tables("temp_table").Rows
            je = dRow("金额") + je
        Next
        txtJE.Text = je.ToString("c")
    End Sub
#End Region

#Region "保存前数据有效新验证"
#Region "验证一并返回验证的字符串，如果为空则说明验证通过"
    ''' <summary>
    ''' Collects one line per missing or invalid item; an empty result means the document may be
    ''' saved. It also sets the error mark on txtNO when the prefix is wrong.
    ''' </summary>
    Private Function myValidating() As String
        ' Pushes pending cell values into the grid before the checks read temp_table.
        dtgView.RefreshEdit()
        Dim StrError As String = ""

        If cmbLui.Text = String.Empty Then
            StrError = "客户类型没有选择；" & vbCr
        End If

        If txtCustNO.Text = String.Empty Then
            StrError += "客户编号没有输入；" & vbCr
        End If

        If txtCustName.Text = String.Empty Then
            StrError += "客户名称没有输入；" & vbCr
        End If

        If txtNO.Text.ToString.Trim = String.Empty Then
            StrError += "单号没有输入；" & vbCr
        End If

        ' The number's first two characters must equal SystemBMNO, the same rule enforced live in
        ' txtNO_TextChanged.
        If (Microsoft.VisualBasic.Left(txtNO.Text.ToString.Trim, 2) <> SystemBMNO.Trim) Then
            StrError += "单号的前两位必需为：" & SystemBMNO & "；" & vbCr
            ErrPro.SetError(txtNO, "单号的前两位必需为：" & SystemBMNO)
        End If

        If cmbFCFS.Text.ToString.Trim = String.Empty Then
            StrError += "付款方式没有选择；" & vbCr
        End If

        If Me.cmbZhaiYao.Text.ToString.Trim = String.Empty Then
            StrError += "出货性质没有选择；" & vbCr
        End If

        If cmbBM.Text.ToString.Trim = String.Empty Then
            StrError += "发货单位没有选择；" & vbCr
        End If

        If cmbYeWu.Text.ToString.Trim = String.Empty Then
            StrError += "发货人没有输入；" & vbCr
        End If

        If cmbShouHuoRen.Text.ToString.Trim = String.Empty Then
            StrError += "收货人没有输入；" & vbCr
        End If

        ' Counted after myFormatDataRow has removed blank lines, so a document with only empty
        ' lines fails here.
        If objDs.Tables("temp_table").Rows.Count = 0 Then
            StrError += "当前有０行出货记录，至少要有１行出货记录；" & vbCr
        Else
            Dim dRow As DataRow
            ' Line numbers in the messages start at 1 and follow the table's row order.
            Dim rowIno As Integer = 1
            For Each dRow In objDs.Tables("temp_table").Rows
                If dRow("编号").ToString.Trim = String.Empty Then
                    StrError += "第" & rowIno.ToString.Trim & "行的编号没有输入；" & vbCr
                End If
                If dRow("品名规格").ToString.Trim = String.Empty Then
                    StrError += "第" & rowIno.ToString.Trim & "行的品名规格没有输入；" & vbCr
                End If
                If dRow("单位").ToString.Trim = String.Empty Then
                    StrError += "第" & rowIno.ToString.Trim & "行的单位没有输入；" & vbCr
                End If
                If dRow("数量") = 0 Then
                    StrError += "第" & rowIno.ToString.Trim & "行的数量不能为０；" & vbCr
                End If
                If dRow("单价") = 0 Then
                    StrError += "第" & rowIno.ToString.Trim & "行的单价不能为０；" & vbCr
                End If
                If dRow("金额") = 0 Then
                    StrError += "第" & rowIno.ToString.Trim & "行的金额不能为０；" & vbCr
                End If
                rowIno += 1
            Next
        End If

        Return StrError
    End Function
#End Region
#End Region

#Region "点保存按钮"
    ''' <summary>
    ''' Save: blank lines are dropped, the document is validated, then a new number is inserted
    ''' directly and an existing number is replaced after a permission check and confirmation.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ToolStrip1.Focus()
        '在验证之前，先整理一下dataset,把datagridview中的所有空白行删除
        myFormatDataRow()

        If Me.myValidating.Trim = String.Empty Then
            '验证通过，现在需要确定是保存还是替换
            If Not mySeekNo(Me.txtNO.Text.ToString.Trim) Then
                '在数据库中不存在此单号，可以直接插入
                Try
                    ' objTrans is Nothing here, so mySaveInsert opens its own connection and each
                    ' line's insert runs on its own.
                    mySaveInsert() '直接插入两个表中
                    myCls.WriteSqlLog(SystemLoginName, Date.Now, "新增销售出货单：" & Me.txtNO.Text.ToString.Trim)
                    MsgBox("保存完成......", MsgBoxStyle.Information, "提示窗口")
                    ' Refreshes navigation, and the document list on the manager form if that form
                    ' is open, so both include the new number.
                    myTable.Refresh()
                    If Not My.Forms.m_outmang Is Nothing Then
                        outmang.mySetdtgView1(outmang.myGetFor)
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "系统提示")
                End Try

            Else       '数据库中已存在此单号，仅做替换
                ' Replacing a stored document requires the edit permission as well as the user's
                ' confirmation.
                If myCls.myReadUserSet(SystemLoginName, myQx.OutMang.EditOut.SystemStr.Trim) = False Then
                    If Not My.Forms.m_Main Is Nothing Then
                        Main.TimerStart("您没有［修改销售单据］的权限......")
                        Exit Sub
                    End If
                ElseIf MessageBox.Show("此单号：" & Me.txtNO.Text.ToString.Trim & " 在数据库中已存在，要替换它吗？", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    Try
                        If objSqlcnn.State = ConnectionState.Open Then
                            objSqlcnn.Close()
                        End If
                        objSqlcnn.ConnectionString = myCls.SqlCnnTxt()
                        objSqlcnn.Open()
                        ' The delete and the reinsert share one transaction, so either the old
                        ' lines are replaced by the new ones or, on failure, both steps are
                        ' undone.
                        objTrans = objSqlcnn.BeginTransaction()
                        myDeleteWhereDanNO(Me.txtNO.Text.ToString.Trim) '删除相同单号的所有记录
                        mySaveInsert() '直接插入新记录
                        objTrans.Commit()
                        ' Cleared after commit so later helper calls open the connection normally
                        ' instead of reusing a finished transaction.
                        objTrans = Nothing
                        myCls.WriteSqlLog(SystemLoginName, Date.Now, "对销售出货单：" & Me.txtNO.Text.ToString.Trim & " 进行了替换操作")
                        MsgBox("替换操作完成......", MsgBoxStyle.Information, "提示窗口")
                        myTable.Refresh()
                        If Not My.Forms.m_outmang Is Nothing Then
                            outmang.mySetdtgView1(outmang.myGetFor)
                        End If
                    Catch ex As Exception
                        If objTrans IsNot Nothing Then
                            ' The field is cleared before Rollback, so objTrans is Nothing
                            ' afterwards even if Rollback itself throws.
                            Dim t As SqlClient.SqlTransaction = objTrans
                            objTrans = Nothing
                            t.Rollback()
                        End If
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "系统提示")
                    End Try

                End If
                Exit Sub
            End If
        Else
            ' Validation runs again here to build the message text.
            MsgBox("不能完成保存操作，有以下项目不完整：" & vbCr & vbCr & myValidating(), MsgBoxStyle.Critical, "提示窗口")
            Exit Sub
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Removes lines whose three text fields are empty and whose three numbers are zero. It walks
    ''' from the last row to the first, so removing a row never shifts a row still to be visited.
    ''' Example: rows 0 to 2 with row 1 blank: it visits 2, removes 1, then visits 0 unchanged.
    ''' </summary>
    Private Sub myFormatDataRow()
        If objDs.Tables("temp_table").Rows.Count = 0 Then
            Exit Sub
        End If

        Dim tingIno As Integer
        Dim bb As Boolean = False

        For tingIno = objDs.Tables("temp_table").Rows.Count - 1 To 0 Step -1
            bb = False
            If objDs.Tables("temp_table").Rows(tingIno)("编号").ToString.Trim <> String.Empty Then
                bb = True
            ElseIf objDs.Tables("temp_table").Rows(tingIno)("品名规格").ToString.Trim <> String.Empty Then
                bb = True
            ElseIf objDs.Tables("temp_table").Rows(tingIno)("单位").ToString.Trim <> String.Empty Then
                bb = True
            ElseIf objDs.Tables("temp_table").Rows(tingIno)("数量") <> 0 Then
                bb = True
            ElseIf objDs.Tables("temp_table").Rows(tingIno)("单价") <> 0 Then
                bb = True
            ElseIf objDs.Tables("temp_table").Rows(tingIno)("金额") <> 0 Then
                bb = True
            End If
            If bb = False Then
                objDs.Tables("temp_table").Rows.Remove(objDs.Tables("temp_table").Rows(tingIno))
            End If
            bb = False
        Next
    End Sub

#Region "检查单号是否被使用"
    ''' <summary>
    ''' Returns True when b_out already holds any line with this number; a document is stored as
    ''' several rows sharing the number, hence DISTINCT.
    ''' </summary>
    Private Function mySeekNo(ByVal strNO As String) As Boolean
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt()
        objSqlcnn.Open()

        If Not objDs.Tables("temp_danno") Is Nothing Then   '如果能循环到这里说明以前已经添加过table了 
            objDs.Tables("temp_danno").Clear()
        End If
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select DISTINCT 单号 from b_out where 单号=@danno", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@danno", strNO.ToString.Trim)
        objSqladp.Fill(objDs, "temp_danno")
        If objDs.Tables("temp_danno").Rows.Count = 0 Then
            Return False  '找不到此单号，返回False，可保存
        End If
        Return True
    End Function
#End Region

#Region "保存并新开"
    ''' <summary>
    ''' Inserts one b_out row for each grid line, and every row carries the same header fields. The
    ''' numbers are passed as strings through CStr.
    ''' </summary>
    Private Sub mySaveInsert()
        ' When a transaction is pending, the caller has already opened the connection and it must
        ' stay open; closing it would end the transaction.
        If objTrans Is Nothing Then
            If objSqlcnn.State = ConnectionState.Open Then
                objSqlcnn.Close()
            End If
            objSqlcnn.ConnectionString = myCls.SqlCnnTxt()
            objSqlcnn.Open()
        End If

        '客户
        Dim strCustlui As String = Me.cmbLui.Text.ToString.Trim
        Dim strCustNO As String = Me.txtCustNO.Text.ToString.Trim
        Dim strCustName As String = Me.txtCustName.Text.ToString.Trim

        Dim strZhaiYao As String = Me.cmbZhaiYao.Text.ToString.Trim    '出库性质
        Dim strdanno As String = Me.txtNO.Text.ToString.Trim         '单号
        ' The date is taken once, so every inserted line carries the same header values.
        Dim dtBuju As Date = Me.dtp1.Value      '日期
        Dim strFcfs As String = Me.cmbFCFS.Text.ToString.Trim         '收款方式
        Dim stryw As String = Me.cmbYeWu.Text.ToString.Trim           '业务员
        Dim strst As String = Me.cmbShouHuoRen.Text.ToString.Trim     '收货人
        Dim strbm As String = Me.cmbBM.Text.ToString.Trim

        Dim dTable As DataRow
        Dim strbianno As String = ""
        Dim strguige As String = ""
        Dim strUnit As String = ""
        Dim sDouble As Double = 0.0
        Dim dDouble As Double = 0.0
        Dim mDouble As Double = 0.0
        Dim strInsert As String = ""
        ' One INSERT per remaining grid row; the header values repeat on each row, which is how
        ' myDisplayDanInDataGridView can read them back from the first row.
        For Each dTable In objDs.Tables("temp_table").Rows
            strbianno = dTable("编号").ToString.Trim
            strguige = dTable("品名规格").ToString.Trim
            strUnit = dTable("单位").ToString.Trim
            sDouble = dTable("数量").ToString.Trim
            dDouble = dTable("单价").ToString.Trim
            mDouble = dTable("金额").ToString.Trim

            strInsert = "insert into  b_out (客户类别,客户编号,收货单位,出库性质,单号,日期,编号,品名规格,单位,数量,单价,金额,收款方式,发货单位,发货人,收货人) values (" _
                & "@custlui,@custno,@custname,@zhaiyao,@danno,@riqi,@bianno,@guige,@unit,@shuliang,@danjia,@jine,@fcfs,@bm,@yw,@st)"

            ' A fresh command for each row keeps the parameter list from piling up across rows.
            objSqladp.InsertCommand = New SqlClient.SqlCommand(strInsert, objSqlcnn)
            ' A command on a connection with a pending local transaction must be enlisted in it or
            ' execution fails; when objTrans is Nothing this leaves the command unenlisted.
            objSqladp.InsertCommand.Transaction = objTrans
            objSqladp.InsertCommand.Parameters.AddWithValue("@custlui", strCustlui)
            objSqladp.InsertCommand.Parameters.AddWithValue("@custno", strCustNO)
            objSqladp.InsertCommand.Parameters.AddWithValue("@custname", strCustName)
            objSqladp.InsertCommand.Parameters.AddWithValue("@zhaiyao", strZhaiYao)
            objSqladp.InsertCommand.Parameters.AddWithValue("@danno", strdanno)
            objSqladp.InsertCommand.Parameters.AddWithValue("@riqi", dtBuju)
            objSqladp.InsertCommand.Parameters.AddWithValue("@bianno", strbianno)
            objSqladp.InsertCommand.Parameters.AddWithValue("@guige", strguige)
            objSqladp.InsertCommand.Parameters.AddWithValue("@unit", strUnit)
            objSqladp.InsertCommand.Parameters.AddWithValue("@shuliang", CStr(sDouble))
            objSqladp.InsertCommand.Parameters.AddWithValue("@danjia", CStr(dDouble))
            objSqladp.InsertCommand.Parameters.AddWithValue("@jine", CStr(mDouble))
            objSqladp.InsertCommand.Parameters.AddWithValue("@fcfs", strFcfs)
            objSqladp.InsertCommand.Parameters.AddWithValue("@bm", strbm)
            objSqladp.InsertCommand.Parameters.AddWithValue("@yw", stryw)
            objSqladp.InsertCommand.Parameters.AddWithValue("@st", strst)
            objSqladp.InsertCommand.ExecuteNonQuery()
        Next
    End Sub
#End Region

#Region "删除单号相同的所有记录"
    ''' <summary>
    ''' Deletes every b_out row with the given number, inside objTrans when one is pending,
    ''' otherwise on a freshly opened connection.
    ''' </summary>
    Private Sub myDeleteWhereDanNO(ByVal danNO As String)
        If objTrans Is Nothing Then
            If objSqlcnn.State = ConnectionState.Open Then
                objSqlcnn.Close()
            End If
            objSqlcnn.ConnectionString = myCls.SqlCnnTxt()
            objSqlcnn.Open()
        End If

        objSqladp.DeleteCommand = New SqlClient.SqlCommand("delete from b_out where 单号=@danno", objSqlcnn)
        objSqladp.DeleteCommand.Transaction = objTrans
        objSqladp.DeleteCommand.Parameters.AddWithValue("@danno", danNO.ToString.Trim)
        objSqladp.DeleteCommand.ExecuteNonQuery()
    End Sub
#End Region

#Region "时刻检测单号的前两位必需=局部变量SystemBMNO"
    ''' <summary>
    ''' Marks txtNO on every change whose first two characters differ from SystemBMNO, the same rule
    ''' myValidating applies at save time.
    ''' </summary>
    Private Sub txtNO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNO.TextChanged
        If (Microsoft.VisualBasic.Left(txtNO.Text.ToString.Trim, 2) <> SystemBMNO.Trim) Then
            ErrPro.SetError(txtNO, "单号的前两位必需为：" & SystemBMNO)
        Else
            ErrPro.SetError(txtNO, "")
        End If
    End Sub
#End Region

#Region "废除本单据"
    ''' <summary>
    ''' Voiding needs the delete permission and a confirmation; it removes all rows of the number,
    ''' logs it, refreshes navigation and resets the form to a new document.
    ''' </summary>
    Private Sub 废除本单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 废除本单据ToolStripMenuItem.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.OutMang.DelOut.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［删除销售单据］的权限......")
                Exit Sub
            End If
        ElseIf MessageBox.Show("确定要删除当前的单据：" & Me.txtNO.Text.ToString.Trim & "吗？.......", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            myDeleteWhereDanNO(Me.txtNO.Text.ToString.Trim) '删除相同单号的所有记录
            myCls.WriteSqlLog(SystemLoginName, Date.Now, "废除单据：" & Me.txtNO.Text.ToString.Trim)
            myTable.Refresh()
            myNewDan()
        End If

    End Sub
    Private Sub 废除本单据FToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 废除本单据FToolStripMenuItem.Click
        废除本单据ToolStripMenuItem_Click(sender, e)
    End Sub
#End Region

#Region "第N个单据"
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Shown modally; the form waits until the dialog closes.
        gotodan.ShowDialog()
    End Sub
#End Region

#Region "在datagridview中显示单号为DanNO的单据"
    ''' <summary>
    ''' Loads a stored document: the header comes from the first row returned and the grid is
    ''' rebuilt from all rows. If the number has no rows, the form keeps its contents and only the
    ''' error marks are cleared.
    ''' </summary>
    Public Sub myDisplayDanInDataGridView(ByVal DanNO As String)
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt()
        objSqlcnn.Open()

        objSqladp.SelectCommand = New SqlClient.SqlCommand("select * from b_out  where 单号=@danno", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@danno", DanNO.ToString.Trim)
        If Not objDs.Tables("temp_newtable") Is Nothing Then   '如果能循环到这里说明以前已经添加过table了 
            objDs.Tables("temp_newtable").Clear()
        End If
        objSqladp.Fill(objDs, "temp_newtable")
        If objDs.Tables("temp_newtable").Rows.Count > 0 Then
            Me.cmbLui.Text = objDs.Tables("temp_newtable").Rows(0).Item("客户类别").ToString.Trim
            Me.txtCustNO.Text = objDs.Tables("temp_newtable").Rows(0).Item("客户编号").ToString.Trim
            Me.txtCustName.Text = objDs.Tables("temp_newtable").Rows(0).Item("收货单位").ToString.Trim
            Me.cmbZhaiYao.Text = objDs.Tables("temp_newtable").Rows(0).Item("出库性质").ToString.Trim
            Me.txtNO.Text = objDs.Tables("temp_newtable").Rows(0).Item("单号").ToString.Trim
            ' The date text is converted back to a Date by assignment to Value.
            Me.dtp1.Value = objDs.Tables("temp_newtable").Rows(0).Item("日期").ToString.Trim
            Me.cmbFCFS.Text = objDs.Tables("temp_newtable").Rows(0).Item("收款方式").ToString.Trim
            Me.cmbBM.Text = objDs.Tables("temp_newtable").Rows(0).Item("发货单位").ToString.Trim
            Me.cmbYeWu.Text = objDs.Tables("temp_newtable").Rows(0).Item("发货人").ToString.Trim
            Me.cmbShouHuoRen.Text = objDs.Tables("temp_newtable").Rows(0).Item("收货人").ToString.Trim

            ' Rebuilding the table discards the current lines before the stored ones are copied
            ' in.
            myDataset()

            Dim nrow As DataRow
            Dim strbianno As String = ""
            Dim strguige As String = ""
            Dim strUnit As String = ""
            Dim sDouble As Double = 0.0
            Dim dDouble As Double = 0.0
            Dim mDouble As Double = 0.0

            For Each nrow In objDs.Tables("temp_newtable").Rows
                strbianno = nrow("编号").ToString.Trim
                strguige = nrow("品名规格").ToString.Trim
                strUnit = nrow("单位").ToString.Trim
                sDouble = nrow("数量")
                dDouble = nrow("单价")
                mDouble = nrow("金额")

                ' Values are given in column order: code, name/spec, unit, quantity, price,
                ' amount.
                objDs.Tables("temp_table").Rows.Add(New Object() {strbianno, strguige, strUnit, sDouble, dDouble, mDouble})
            Next
            mySumJE()
        End If
        ' Clears every error mark, including those left over from the previous document.
        ErrPro.Clear()
    End Sub
#End Region

#Region "下一条记录"
    ''' <summary>
    ''' Moves forward and shows the document whose number myTable.Text then holds; the last-document
    ''' notice appears after that document is displayed.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If myTable.getRows > 0 Then
            myTable.NextRecord()
            myDisplayDanInDataGridView(myTable.Text)
            If myTable.Bottom = True Then
                MsgBox("已到最后一张单据......", MsgBoxStyle.Information, "提示窗口")
            End If
        Else
            MsgBox("没有要显示的记录......", MsgBoxStyle.Information, "提示窗口")
        End If
    End Sub
#End Region

#Region "上一条记录"
    ''' <summary>
    ''' Mirror of the next button, moving back and reporting Top instead of Bottom.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If myTable.getRows > 0 Then
            myTable.PreviousRecord()
            myDisplayDanInDataGridView(myTable.Text)
            If myTable.Top = True Then
                MsgBox("已到第一张单据......", MsgBoxStyle.Information, "提示窗口")
            End If
        Else
            MsgBox("没有要显示的记录......", MsgBoxStyle.Information, "提示窗口")
        End If
    End Sub
#End Region

    Private Sub 保存单据SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存单据SToolStripMenuItem.Click
        ToolStripButton4_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Preview requires the print permission and a saved number. The document is reloaded from the
    ''' database first, so the report shows the stored lines and header rather than unsaved edits.
    ''' It uses temp_table as data and passes the header fields as captioned parameters.
    ''' </summary>
    Private Sub 打印预览ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打印预览ToolStripMenuItem.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.OutMang.PrintOut.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［打印销售单据］的权限......")
                Exit Sub
            End If

        '先检查数据库中是否存在文本框中的单号，存在则显示，不存在则提示
        ElseIf mySeekNo(Me.txtNO.Text.ToString.Trim) Then
            myDisplayDanInDataGridView(Me.txtNO.Text.ToString.Trim)
            '现在开始查询
            Dim strReport As String = Application.StartupPath & "\report\outdan.rpt"
            Dim frm As New logPrint
            frm.rptView.Enabled = True
            reportDoc.Load(strReport)
            myCls.PrinterSet(reportDoc, "outdan")
            reportDoc.SetDataSource(objDs.Tables("temp_table"))
            frm.rptView.ReportSource = reportDoc
            frm.rptView.ShowRefreshButton = True

            reportDoc.SetParameterValue("custname", "客户：" & txtCustName.Text.ToString.Trim)
            reportDoc.SetParameterValue("date", "日期：" & dtp1.Value.ToString("d"))
            reportDoc.SetParameterValue("danno", "No." & txtNO.Text.ToString.Trim)
            reportDoc.SetParameterValue("ZhaiYao", "摘要：" & cmbZhaiYao.Text.ToString.Trim)
            Dim ymb As New ymb
            ' txtJE holds the total formatted by mySumJE; CDbl parses that text back into a
            ' number.
            reportDoc.SetParameterValue("JEDaXie", "人民币大写：" & ymb.getymb(CDbl(txtJE.Text)))
            reportDoc.SetParameterValue("sumje", txtJE.Text.ToString.Trim)
            reportDoc.SetParameterValue("bm", "发货部门：" & cmbBM.Text.ToString.Trim)
            reportDoc.SetParameterValue("yewu", "发货人：" & cmbYeWu.Text.ToString.Trim)
            reportDoc.SetParameterValue("Shenhe", "审核：")
            reportDoc.SetParameterValue("shouhuoren", "收货人：" & cmbShouHuoRen.Text.ToString.Trim)
            frm.ShowDialog()
            ' The preview form is created for this call only and disposed once its modal display
            ' ends.
            frm.Dispose()

            '写入日志
            myCls.WriteSqlLog(SystemLoginName, Date.Now, "出货单据：" & txtNO.Text.ToString.Trim & " 打印、查看")
        Else
            MsgBox("系统在数据库中没有找到当前的单据，请先保存，再打印......", MsgBoxStyle.Exclamation, "提示窗口")
        End If
    End Sub

    ''' <summary>
    ''' Same checks, reload and parameters as the preview, but the report goes straight to the
    ''' printer using the default logPrint instance, and the log entry is written before printing.
    ''' </summary>
    Public Sub ToolStripButton8_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.ButtonClick
        If myCls.myReadUserSet(SystemLoginName, myQx.OutMang.PrintOut.SystemStr.Trim) = False Then
            If Not My.Forms.m_Main Is Nothing Then
                Main.TimerStart("您没有［打印销售单据］的权限......")
                Exit Sub
            End If

        '先检查数据库中是否存在文本框中的单号，存在则打印，不存在则提示
        ElseIf mySeekNo(Me.txtNO.Text.ToString.Trim) Then
            myDisplayDanInDataGridView(Me.txtNO.Text.ToString.Trim)
            '现在开始查询
            Dim strReport As String = Application.StartupPath & "\report\outdan.rpt"
            logPrint.rptView.Enabled = True
            reportDoc.Load(strReport)
            myCls.PrinterSet(reportDoc, "outdan")
            reportDoc.SetDataSource(objDs.Tables("temp_table"))

            reportDoc.SetParameterValue("custname", "客户：" & txtCustName.Text.ToString.Trim)
            reportDoc.SetParameterValue("date", "日期：" & dtp1.Value.ToString("d"))
            reportDoc.SetParameterValue("danno", "No." & txtNO.Text.ToString.Trim)
            reportDoc.SetParameterValue("ZhaiYao", "摘要：" & cmbZhaiYao.Text.ToString.Trim)
            Dim ymb As New ymb
            reportDoc.SetParameterValue("JEDaXie", "人民币大写：" & ymb.getymb(CDbl(txtJE.Text)))
            reportDoc.SetParameterValue("sumje", txtJE.Text.ToString.Trim)
            reportDoc.SetParameterValue("bm", "发货部门：" & cmbBM.Text.ToString.Trim)
            reportDoc.SetParameterValue("yewu", "发货人：" & cmbYeWu.Text.ToString.Trim)
            reportDoc.SetParameterValue("Shenhe", "审核：")
            reportDoc.SetParameterValue("shouhuoren", "收货人：" & cmbShouHuoRen.Text.ToString.Trim)

            '写入日志
            myCls.WriteSqlLog(SystemLoginName, Date.Now, "出货单据：" & txtNO.Text.ToString.Trim & " 打印")
            ' Asks for one collated copy, pages 1 through 100.
            reportDoc.PrintToPrinter(1, True, 1, 100)
        Else
            MsgBox("系统在数据库中没有找到当前的单据，请先保存，再打印......", MsgBoxStyle.Exclamation, "提示窗口")
        End If

    End Sub

    Private Sub 打印ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打印ToolStripMenuItem.Click
        ' Menu entry for the print button.
        ToolStripButton8_ButtonClick(sender, e)
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Delegates to myCls.MyHelp.
        myCls.MyHelp()
    End Sub

    Private Sub 打印PToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打印PToolStripMenuItem.Click
        ToolStripButton8_ButtonClick(sender, e)
    End Sub

    Private Sub 指定到单据SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 指定到单据SToolStripMenuItem.Click
        ' Menu entry for the go-to-document dialog.
        ToolStripButton7_Click(sender, e)
    End Sub

    Private Sub 下一张单据XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 下一张单据XToolStripMenuItem.Click
        ' Menu entry for the next-document button.
        ToolStripButton6_Click(sender, e)
    End Sub

    Private Sub 上一张单据PToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 上一张单据PToolStripMenuItem.Click
        ' Menu entry for the previous-document button.
        ToolStripButton5_Click(sender, e)
    End Sub
End Class
