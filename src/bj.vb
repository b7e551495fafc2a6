''' <summary>
''' Edits a quotation document: header fields (customer type, customer number and name, document
''' number, department, salesperson, reminder and index) plus a grid of line items held in the
''' in-memory table "temp_table". On load it fills the department and salesperson lists, then starts
''' a new document with a generated number and a freshly built grid table. Lookups run when fields
''' lose focus or grid cells finish editing, each filling its own named table in objDs through the
''' shared connection and adapter; mySumJE recomputes totals after edits and deletions. Saving
''' strips blank rows, validates, and inserts one b_bj row per grid line, or deletes and reinserts
''' under a transaction when the number already exists. myDisplayDanInDataGridView loads a saved
''' document back, driven by the myTable cursor or another caller.
''' </summary>
Public Class bj
    ''' <summary>
    ''' Supplies the connection string read before each open, plus the permission check, SQL log
    ''' writer and help used by the toolbar handlers.
    ''' </summary>
    Private myCls As New sqlset
    ''' <summary>
    ''' Used as the previous/next cursor: its Text is loaded as a document number, and Refresh is
    ''' called after each save, replace and void.
    ''' </summary>
    Private myTable As New recnbj(SystemBM)
    ''' <summary>
    ''' One connection, adapter and DataSet are shared; every data method closes the connection if
    ''' open, reopens it with the current string, and leaves it open, except while objSqltrn is set.
    ''' </summary>
    Private objSqlcnn As New SqlClient.SqlConnection
    Private objSqlcmm As New SqlClient.SqlCommand
    Private objSqladp As New SqlClient.SqlDataAdapter
    Private objDs As New DataSet
    ''' <summary>
    ''' Set only on the replace path of ToolStripButton4_Click. While it is set, mySaveInsert and
    ''' myDeleteWhereDanNO skip reopening, because closing the connection would end the pending
    ''' transaction, and they pass it to their commands.
    ''' </summary>
    Private objSqltrn As SqlClient.SqlTransaction
    ''' <summary>
    ''' Copy duplicates the schema and rows, so a caller's changes never reach the grid's bound
    ''' table; temp_table must already exist, which out_Load guarantees through myNewDan.
    ''' </summary>
    Public Function myGetTable() As DataTable
        Dim dt As DataTable
        dt = objDs.Tables("temp_table").Copy()
        Return dt
    End Function
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Loads every department name, selects the one in SystemBM and then locks the combo, so a
    ''' quotation's department is always the logged-in one.
    ''' </summary>
    Private Sub mySetCmbBM()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlClient.SqlCommand(" select bmName from b_bm", objSqlcnn)
        ' Fill appends to an existing table, so the old rows are cleared first; without this each
        ' call would duplicate the list.
        If objDs.Tables("temp_bm") IsNot Nothing Then objDs.Tables("temp_bm").Clear()
        objSqladp.Fill(objDs, "temp_bm")
        cmbBM.DataSource = objDs.Tables("temp_bm")
        cmbBM.DisplayMember = "bmName"
        cmbBM.ValueMember = "bmName"
        cmbBM.SelectedValue = SystemBM
        ' Mono matches SelectedValue exactly, where .NET's DataView ignores bmName's nchar(10) padding.
        If cmbBM.SelectedIndex < 0 Then cmbBM.SelectedIndex = cmbBM.FindStringExact(SystemBM.PadRight(10))
        cmbBM.Enabled = False
    End Sub
    ''' <summary>
    ''' Fills the salesperson list with the entries of the selected department; out_Load also calls
    ''' it directly, after mySetCmbBM has made a selection.
    ''' </summary>
    Private Sub cmbBM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBM.LostFocus
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select ywName,ywNo from  b_yewu where bmName=@bmName", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@bmName", cmbBM.SelectedValue.ToString.Trim)
        If objDs.Tables("temp_yw") IsNot Nothing Then objDs.Tables("temp_yw").Clear()
        objSqladp.Fill(objDs, "temp_yw")
        cmbYeWu.DataSource = objDs.Tables("temp_yw")
        cmbYeWu.DisplayMember = "ywName"
        cmbYeWu.ValueMember = "ywName"
    End Sub

    ''' <summary>
    ''' Order matters: the salesperson query reads cmbBM.SelectedValue, so the department list must
    ''' be filled and selected first.
    ''' </summary>
    Private Sub out_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mySetCmbBM()
        cmbBM_LostFocus(sender, e)
        cmbLui.Text = "公司客户"
        myNewDan()
    End Sub
    ''' <summary>
    ''' Resets the header, takes the next number, rebuilds the grid table and adds one blank line to
    ''' type into.
    ''' </summary>
    Private Sub myNewDan()
        txtCustNO.Text = String.Empty
        txtCustName.Text = String.Empty
        txtNO.Text = myGetNO()
        myDataset()
        txtJE.Text = 0
        ' Nothing, unlike "", also drops the list's selection, which Mono kept, so picking that item
        ' again showed nothing. The bound list's first drop moves it back to its first row, so twice.
        cmbYeWu.Text = Nothing : cmbYeWu.Text = Nothing
        cmbLui.Text = "公司客户"
        ' Checked = True alone would leave an Indeterminate box unchanged, since Checked already
        ' reads True then; clearing first makes the final state Checked.
        chk1.CheckState = CheckState.Unchecked
        chk1.Checked = True
        dtp2.Value = Date.Now
        ' The default reminder time is 10:00; hh is the hour and ss the minute, as mySaveInsert
        ' builds the time from them.
        hh.Value = 10
        ss.Value = 0
        ' This blank row is dropped again by myFormatDataRow at save time if it is still empty.
        objDs.Tables("temp_table").Rows.Add()
    End Sub
    Private Sub txtCustNO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustNO.GotFocus
        mySetBtn()
    End Sub
    ''' <summary>
    ''' An empty number only sets an error and leaves the name alone. Otherwise the number is looked
    ''' up in b_ltd or b_individual by customer type; a hit fills the name and clears both errors, a
    ''' miss clears the name. A cmbLui text matching neither type queries nothing.
    ''' </summary>
    Private Sub txtCustNO_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustNO.LostFocus
        If txtCustNO.Text.ToString.Trim = String.Empty Then
            Me.ErrPro.SetError(txtCustNO, "请输入客户编号......")
            Exit Sub
        End If

        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        If objDs.Tables("temp_ltd") IsNot Nothing Then objDs.Tables("temp_ltd").Clear()
        If cmbLui.Text.ToString.Trim = "公司客户" Then
            objSqladp.SelectCommand = New SqlClient.SqlCommand("select LtdNO,LtdName from b_ltd where LtdNO=@no", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@no", txtCustNO.Text.ToString.Trim)
            objSqladp.Fill(objDs, "temp_ltd")
            If objDs.Tables("temp_ltd").Rows.Count > 0 Then
                ' DataTable column lookup ignores case when the name is unambiguous, so "ltdname"
                ' finds the LtdName column.
                txtCustName.Text = objDs.Tables("temp_ltd").Rows(0).Item("ltdname").ToString.Trim
                Me.ErrPro.SetError(txtCustNO, "")
                Me.ErrPro.SetError(txtCustName, "")
            Else
                Me.ErrPro.SetError(txtCustNO, "此公司客户编号不存在，请重新输入...")
                txtCustName.Text = ""
            End If
        ElseIf cmbLui.Text.ToString.Trim = "个人客户" Then
            objSqladp.SelectCommand = New SqlClient.SqlCommand("select LinkManNO,LinkManName from b_individual where LinkManNO=@no", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@no", txtCustNO.Text.ToString.Trim)
            objSqladp.Fill(objDs, "temp_ltd")
            If objDs.Tables("temp_ltd").Rows.Count > 0 Then
                txtCustName.Text = objDs.Tables("temp_ltd").Rows(0).Item("linkmanname").ToString.Trim
                Me.ErrPro.SetError(txtCustNO, "")
                Me.ErrPro.SetError(txtCustName, "")
            Else
                Me.ErrPro.SetError(txtCustNO, "此个人客户编号不存在，请重新输入......")
                txtCustName.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reverse of the number lookup: finds the customer by exact name and fills the number. When
    ''' several customers share a name, the first row returned wins.
    ''' </summary>
    Private Sub txtCustName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustName.LostFocus
        If txtCustName.Text.ToString.Trim = String.Empty Then
            Me.ErrPro.SetError(txtCustName, "请输入客户名称......")
            Exit Sub
        End If
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        If objDs.Tables("temp_ltd") IsNot Nothing Then objDs.Tables("temp_ltd").Clear()
        If cmbLui.Text.ToString.Trim = "公司客户" Then
            objSqladp.SelectCommand = New SqlClient.SqlCommand("select LtdNO,LtdName from b_ltd where LtdName=@name", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@name", txtCustName.Text.ToString.Trim)
            objSqladp.Fill(objDs, "temp_ltd")
            If objDs.Tables("temp_ltd").Rows.Count > 0 Then
                txtCustNO.Text = objDs.Tables("temp_ltd").Rows(0).Item("ltdno").ToString.Trim
                Me.ErrPro.SetError(txtCustNO, "")
                Me.ErrPro.SetError(txtCustName, "")
            Else
                Me.ErrPro.SetError(txtCustName, "此公司客户名称不存在，请重新输入......")
                txtCustNO.Text = ""
            End If
        ElseIf cmbLui.Text.ToString.Trim = "个人客户" Then
            objSqladp.SelectCommand = New SqlClient.SqlCommand("select LinkManNO,LinkManName from b_individual where LinkManName=@name", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@name", txtCustName.Text.ToString.Trim)
            objSqladp.Fill(objDs, "temp_ltd")
            If objDs.Tables("temp_ltd").Rows.Count > 0 Then
                txtCustNO.Text = objDs.Tables("temp_ltd").Rows(0).Item("linkmanno").ToString.Trim
                Me.ErrPro.SetError(txtCustNO, "")
                Me.ErrPro.SetError(txtCustName, "")
            Else
                Me.ErrPro.SetError(txtCustName, "此个人客户名称不存在，请重新输入......")
                txtCustNO.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Re-runs the lookup for the new type; a non-empty number takes precedence, so the name is
    ''' searched only when the number box is blank.
    ''' </summary>
    Private Sub cmbLui_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLui.SelectedIndexChanged
        If txtCustNO.Text.ToString.Trim <> String.Empty Then
            txtCustNO_LostFocus(sender, e)
        ElseIf txtCustName.Text.ToString.Trim <> String.Empty Then
            txtCustName_LostFocus(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Returns the next number for this department: the largest stored 单号 plus one, left-padded
    ''' with zeros to the old width. An aggregate without GROUP BY returns one row even with no
    ''' matches, holding NULL, which gives the empty-string branch.
    ''' </summary>
    Private Function myGetNO() As String
        Dim myDanNO As String
        Dim strSQL As String
        strSQL = "select  max(单号) as 单号  from b_bj WHERE 发货单位=@bm"
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        If objDs.Tables("temp_dd") IsNot Nothing Then objDs.Tables("temp_dd").Clear()
        objSqladp.SelectCommand = New SqlClient.SqlCommand(strSQL, objSqlcnn)
        ' Concatenating with "" turns a Nothing SystemBM into an empty string, so the parameter
        ' always has a value.
        objSqladp.SelectCommand.Parameters.AddWithValue("@bm", SystemBM & "")
        objSqladp.Fill(objDs, "temp_dd")
        myDanNO = ""
        If objDs.Tables("temp_dd").Rows.Count > 0 Then
            myDanNO = objDs.Tables("temp_dd").Rows(0).Item("单号").ToString.Trim
            If myDanNO.ToString.Trim <> String.Empty Then
                Dim len0 As Integer
                len0 = myDanNO.Length
                ' VB converts the string to a number for +, so leading zeros are lost:
                ' "0100000009" (length 10) becomes "100000010" (length 9).
                myDanNO = myDanNO + 1
                ' The difference is the count of zeros lost, 1 in the example above, giving
                ' "0100000010". If the increment adds a digit, as with "9999999999", the
                ' difference is negative, Math.Max makes it 0 and the number simply grows to 11
                ' digits.
                Dim len As Integer = Math.Max(0, len0 - myDanNO.Length)
                myDanNO = Strings.Left("0000000000", len) + myDanNO
            Else
                ' First number for the department: SystemBMNO followed by eight zeros, which
                ' passes the two-character prefix check when SystemBMNO has two characters.
                myDanNO = SystemBMNO + "00000000"
            End If

        End If
        Return myDanNO
    End Function
    ''' <summary>
    ''' Rebuilds temp_table from scratch. The column order is relied on elsewhere: CellEndEdit
    ''' treats indexes 3 to 5 as quantity, price and amount, the lookups address 0 to 2, and
    ''' myDisplayDanInDataGridView adds rows positionally.
    ''' </summary>
    Private Sub myDataset()
        If objDs.Tables("temp_table") IsNot Nothing Then
            objDs.Tables("temp_table").Clear()
            objDs.Tables.Remove("temp_table")
        End If
        Dim dt As New DataTable("temp_table")
        dt.Columns.Add("编号", Type.GetType("System.String"))
        dt.Columns("编号").MaxLength = 10
        dt.Columns.Add("品名规格", Type.GetType("System.String"))
        dt.Columns("品名规格").MaxLength = 30
        dt.Columns.Add("单位", Type.GetType("System.String"))
        dt.Columns("单位").MaxLength = 8
        dt.Columns.Add("数量", Type.GetType("System.Double"))
        ' Zero defaults keep new rows free of DBNull, so the totals, the blank-row test and
        ' validation can compare them as numbers.
        dt.Columns("数量").DefaultValue = 0
        dt.Columns.Add("单价", Type.GetType("System.Double"))
        dt.Columns("单价").DefaultValue = 0
        dt.Columns.Add("金额", Type.GetType("System.Double"))
        dt.Columns("金额").DefaultValue = 0.0
        dt.Columns.Add("单价成本", Type.GetType("System.Double"))
        dt.Columns("单价成本").DefaultValue = 0.0
        objDs.Tables.Add(dt)
        ' The grid is rebound because the old table object was removed from the DataSet.
        dtgView.DataSource = objDs.Tables("temp_table")
        ' Freezing column 1 also freezes every column to its left, so 编号 and 品名规格 stay visible
        ' while scrolling sideways.
        dtgView.Columns(1).Frozen = True
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        objDs.Tables("temp_table").Rows.Add()
    End Sub
    ''' <summary>
    ''' Columns 3 to 5 are first forced from empty to 0 so the arithmetic below never sees DBNull.
    ''' Editing quantity or price recomputes the amount; editing the amount back-solves the price,
    ''' e.g. amount 10 over quantity 4 gives price 2.5. Editing column 0 or 1 runs a product lookup.
    ''' Totals are refreshed after any edit.
    ''' </summary>
    Private Sub dtgView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgView.CellEndEdit
        If e.ColumnIndex >= 3 AndAlso e.ColumnIndex <= 5 Then
            For c As Integer = 3 To 5
                If dtgView.Rows(e.RowIndex).Cells(c).Value Is Nothing OrElse IsDBNull(dtgView.Rows(e.RowIndex).Cells(c).Value) Then dtgView.Rows(e.RowIndex).Cells(c).Value = 0
            Next
        End If
        If e.ColumnIndex = 3 Or e.ColumnIndex = 4 Then
            dtgView.Rows(e.RowIndex).Cells(5).Value = dtgView.Rows(e.RowIndex).Cells(3).Value * dtgView.Rows(e.RowIndex).Cells(4).Value
            If dtgView.Rows(e.RowIndex).Cells(3).Value = 0 Then
                dtgView.Rows(e.RowIndex).Cells(3).ErrorText = "此数量不能为０..."
            Else
                dtgView.Rows(e.RowIndex).Cells(3).ErrorText = ""
            End If
        ElseIf e.ColumnIndex = 5 Then
            ' Division only happens with a non-zero quantity; otherwise the price is kept and the
            ' quantity cell is flagged.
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
        mySumJE()
    End Sub
    ''' <summary>
    ''' Called with col = 0, so col + 1 is 品名规格 and col + 2 is 单位. A hit copies the product's name
    ''' and unit; a miss blanks both and flags the number cell.
    ''' </summary>
    Private Sub myGetDataFromNO(ByVal row As Integer, ByVal col As Integer)
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()

        ' An emptied bound cell holds DBNull, whose ToString is "", so the query simply finds
        ' nothing.
        Dim strNO As String = dtgView.Rows(row).Cells(col).Value.ToString.Trim
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select chanNo,ChanName,DW from b_chanbase where ChanNO=@no", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@no", strNO)
        If objDs.Tables("temp_get") IsNot Nothing Then objDs.Tables("temp_get").Clear()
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
    ''' <summary>
    ''' Called with col = 1, so col - 1 is 编号 and col + 1 is 单位; the mirror of myGetDataFromNO,
    ''' keyed on the exact product name.
    ''' </summary>
    Private Sub myGetDataFormName(ByVal row As Integer, ByVal col As Integer)
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        Dim strNO As String = dtgView.Rows(row).Cells(col).Value.ToString.Trim
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select chanNo,ChanName,DW from b_chanbase where ChanName=@name", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@name", strNO)
        If objDs.Tables("temp_get") IsNot Nothing Then objDs.Tables("temp_get").Clear()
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
    ''' <summary>
    ''' With a customer field focused, shows selecust and re-runs the number lookup so the name and
    ''' error marks follow whatever number the box holds afterwards. Otherwise, when the first
    ''' selected grid cell is in column 0 or 1, shows selebase, reloads the edited cell and clears
    ''' that row's error marks on columns 0 to 2.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        '选择客户资料
        If txtCustNO.Focused Or cmbLui.Focused Or txtCustName.Focused Then
            selecust.ShowDialog()
            txtCustNO_LostFocus(sender, e)
            Exit Sub
        End If
        '选择产品基本信息
        If dtgView.SelectedCells.Count > 0 Then
            If dtgView.SelectedCells.Item(0).ColumnIndex < 2 Then
                selebase.ShowDialog()
                dtgView.RefreshEdit()
                Dim Index As Integer
                Index = dtgView.SelectedCells.Item(0).RowIndex
                dtgView.Rows(Index).Cells(0).ErrorText = ""
                dtgView.Rows(Index).Cells(1).ErrorText = ""
                dtgView.Rows(Index).Cells(2).ErrorText = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Raised, for example, when text that is not a number is committed to one of the Double
    ''' columns; cancelling restores the cell's previous value.
    ''' </summary>
    Private Sub dtgView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dtgView.DataError
        MsgBox(e.Exception.Message & Chr(13) & "为数字类型的字符。", MsgBoxStyle.Critical, "提示窗口")
        dtgView.CancelEdit()
    End Sub
    ''' <summary>
    ''' Enables the selection button only while a customer field or the grid has focus, the places
    ''' ToolStripButton11_Click can act on; every other wired GotFocus handler disables it.
    ''' </summary>
    Private Sub mySetBtn()
        If cmbLui.Focused Then
            ToolStripButton11.Enabled = True
            Exit Sub
        End If
        If txtCustNO.Focused Then
            ToolStripButton11.Enabled = True
            Exit Sub
        End If
        If txtCustName.Focused Then
            ToolStripButton11.Enabled = True
            Exit Sub
        End If
        If dtgView.Focused Then
            ToolStripButton11.Enabled = True
            Exit Sub
        Else
            ToolStripButton11.Enabled = False
        End If
    End Sub
    Private Sub cmbLui_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLui.GotFocus
        mySetBtn()
    End Sub

    Private Sub dtgView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgView.GotFocus
        mySetBtn()
    End Sub

    ''' <summary>
    ''' Requires the new-quotation permission. When it is refused, the message is shown only if
    ''' My.Forms.m_Main exists; either way nothing is reset.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.Bjmang.NewBj.SystemStr.Trim) = False Then
            If My.Forms.m_Main IsNot Nothing Then
                Main.TimerStart("您没有［新建报价单据］的权限......")
                Exit Sub
            End If
        Else
            ' Moving focus to the toolbar first ends any grid edit and fires the current field's
            ' LostFocus handler before the form is reset.
            ToolStrip1.Focus()
            myNewDan()
        End If
    End Sub


    Private Sub txtCustName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustName.GotFocus
        mySetBtn()
    End Sub

    Private Sub txtJE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJE.GotFocus
        mySetBtn()
    End Sub

    Private Sub cmbFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        mySetBtn()
    End Sub

    Private Sub cmbZhaiYao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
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

    Private Sub cmbShouHuoRen_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        mySetBtn()
    End Sub
    Private Sub 选择SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 选择SToolStripMenuItem.Click
        ToolStripButton11_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Full-row selections delete every selected row; otherwise only the row holding the first
    ''' selected cell is deleted. Totals are refreshed afterwards.
    ''' </summary>
    Private Sub ToolStripButton3_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.ButtonClick
        ToolStrip1.Focus()
        If dtgView.SelectedRows.Count > 0 Then
            myDeleSelectRow()
        Else
            myDeleSelectCell()
        End If
        dtgView.RefreshEdit()
        mySumJE()
    End Sub
    ''' <summary>
    ''' Every grid row was added in memory and never accepted, so its state is Added and Delete
    ''' removes it outright; mySumJE and mySaveInsert therefore never meet rows marked Deleted.
    ''' </summary>
    Private Sub myDeleSelectCell()
        If dtgView.SelectedCells.Count > 0 Then
            If MessageBox.Show("确定要删除当前选择的行吗？......", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = MsgBoxResult.Yes Then
                Dim Index As Integer
                Index = dtgView.SelectedCells.Item(0).RowIndex
                ' Mono's Rows.Remove leaves a bound row's DataRow in the table; deleting it through its
                ' DataRowView removes both, as Rows.Remove does on .NET.
                CType(dtgView.Rows(Index).DataBoundItem, DataRowView).Delete()
            End If
        Else
            MsgBox("没有选择要删除的记录.......", MsgBoxStyle.Information, "提示窗口")
        End If
    End Sub
    Private Sub myDeleSelectRow()
        If MessageBox.Show("确定要删除当前选择的行吗？......", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = MsgBoxResult.Yes Then
            If dtgView.SelectedRows.Count > 0 Then
                Dim RowView As DataGridViewRow
                For Each RowView In dtgView.SelectedRows
                    CType(RowView.DataBoundItem, DataRowView).Delete()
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

    Private Sub 开单NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 开单NToolStripMenuItem.Click
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub 增加新行EToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 增加新行EToolStripMenuItem.Click
        ToolStripButton2_Click(sender, e)
    End Sub


    ''' <summary>
    ''' 金额 is summed into txtJE, and 单价成本 × 数量 into the cost that is subtracted for txtMl. Example:
    ''' one row with amount 100, cost 6 and quantity 10 shows 100 and 40. Both use the current
    ''' culture's currency format.
    ''' </summary>
    Private Sub mySumJE()
        Dim je, zhi As Double
        If objDs.Tables("temp_table") IsNot Nothing Then
            Dim dr As DataRow
            For Each dr In objDs.Tables("temp_table").Rows
                je += dr("金额")
                zhi += dr("单价成本") * dr("数量")
            Next
            txtJE.Text = je.ToString("c")
            txtMl.Text = (je - zhi).ToString("c")
        End If
    End Sub
    ''' <summary>
    ''' Collects one message per problem and returns them joined; an empty result means valid. Grid
    ''' lines are numbered from 1 in the messages, and a grid with no rows returns at once.
    ''' </summary>
    Private Function myValidating() As String
        Dim hit As String = ""
        dtgView.RefreshEdit()
        If cmbLui.Text = String.Empty Then hit = "客户类型没有选择；" & Chr(13)
        If txtCustNO.Text = String.Empty Then hit = hit & "客户编号没有输入；" & Chr(13)
        If txtCustName.Text = String.Empty Then hit = hit & "客户名称没有输入；" & Chr(13)

        If txtNO.Text.ToString.Trim = String.Empty Then
            hit = hit & "单号没有输入；" & Chr(13)
        End If
        ' Shows the same prefix rule as txtNO_TextChanged, so the mark is set again here in case
        ' it was cleared.
        If Strings.Left(txtNO.Text.ToString.Trim, 2) <> SystemBMNO.Trim Then
            hit = hit & "单号的前两位必需为：" & SystemBMNO & "；" & Chr(13)
            Me.ErrPro.SetError(txtNO, "单号的前两位必需为：" & SystemBMNO)
        End If
        If cmbBM.Text.ToString.Trim = String.Empty Then hit = hit & "报价单位没有选择；" & Chr(13)
        If cmbYeWu.Text.ToString.Trim = String.Empty Then hit = hit & "报价人没有输入；" & Chr(13)

        If objDs.Tables("temp_table").Rows.Count = 0 Then
            hit = hit & "当前有０行报价记录，至少要有１行报价记录；" & Chr(13)
            Return hit
        End If
        Dim myRow As DataRow
        Dim i As Integer = 1
        For Each myRow In objDs.Tables("temp_table").Rows
            If myRow.Item("编号").ToString.Trim = String.Empty Then hit = hit & "第" & i.ToString.Trim & "行的编号没有输入；" & Chr(13)
            If myRow.Item("品名规格").ToString.Trim = String.Empty Then hit = hit & "第" & i.ToString.Trim & "行的品名规格没有输入；" & Chr(13)
            If myRow.Item("单位").ToString.Trim = String.Empty Then hit = hit & "第" & i.ToString.Trim & "行的单位没有输入；" & Chr(13)
            If myRow.Item("数量") = 0 Then hit = hit & "第" & i.ToString.Trim & "行的数量不能为０；" & Chr(13)
            If myRow.Item("单价") = 0 Then hit = hit & "第" & i.ToString.Trim & "行的单价不能为０；" & Chr(13)
            If myRow.Item("金额") = 0 Then hit = hit & "第" & i.ToString.Trim & "行的金额不能为０；" & Chr(13)


            i = i + 1
        Next
        Return hit
    End Function
    ''' <summary>
    ''' Order matters: the focus move commits the grid edit, blank rows are stripped so the starter
    ''' row from myNewDan cannot fail validation, and only then is the document validated.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        ToolStrip1.Focus()
        myFormatDataRow()
        If myValidating.Trim = String.Empty Then
            ' A new number is inserted row by row without a transaction.
            If mySeekNo(txtNO.Text.ToString.Trim) = False Then
                Try
                    mySaveInsert()
                    myCls.WriteSqlLog(SystemLoginName, Date.Now, "新增报价单：" & txtNO.Text.ToString.Trim)
                    MsgBox("保存完成......", MsgBoxStyle.Information, "提示窗口")
                    myTable.Refresh()
                    If My.Forms.m_bjmang IsNot Nothing Then bjmang.mySetdtgView1(bjmang.myGetFor)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "系统提示")
                End Try

            ElseIf myCls.myReadUserSet(SystemLoginName, myQx.Bjmang.EditBj.SystemStr.Trim) = False Then
                If My.Forms.m_Main IsNot Nothing Then
                    Main.TimerStart("您没有［修改报价单据］的权限......")
                    Exit Sub
                End If
            ElseIf MessageBox.Show("此单号：" & txtNO.Text.ToString.Trim & " 在数据库中已存在，要替换它吗？", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = MsgBoxResult.Yes Then
                Try
                    If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
                    objSqlcnn.ConnectionString = myCls.SqlCnnTxt
                    objSqlcnn.Open()
                    ' Delete and reinsert share one transaction, so a failed insert does not leave
                    ' the number half replaced.
                    objSqltrn = objSqlcnn.BeginTransaction()
                    myDeleteWhereDanNO(txtNO.Text.ToString.Trim)
                    mySaveInsert()
                    objSqltrn.Commit()
                    ' Cleared so later data methods go back to closing and reopening the
                    ' connection themselves.
                    objSqltrn = Nothing
                    myCls.WriteSqlLog(SystemLoginName, Date.Now, "对报价单：" & txtNO.Text.ToString.Trim & " 进行了替换操作")
                    MsgBox("替换操作完成......", MsgBoxStyle.Information, "提示窗口")
                    myTable.Refresh()
                    If My.Forms.m_bjmang IsNot Nothing Then bjmang.mySetdtgView1(bjmang.myGetFor)
                Catch ex As Exception
                    ' Closing a connection with an uncommitted transaction rolls it back in
                    ' ADO.NET; after a successful commit objSqltrn is already Nothing and this is
                    ' skipped.
                    If objSqltrn IsNot Nothing Then
                        objSqltrn = Nothing
                        objSqlcnn.Close()
                    End If
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "系统提示")
                End Try
            End If
        Else
            MsgBox("不能完成保存操作，有以下项目不完整：" & Chr(13) & Chr(13) & myValidating, MsgBoxStyle.Critical, "提示窗口")
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Removes rows whose 编号, 品名规格 and 单位 are blank and whose 数量, 单价 and 金额 are zero; 单价成本 is not
    ''' considered. The loop runs backwards so removing a row cannot shift rows not yet visited.
    ''' </summary>
    Private Sub myFormatDataRow()
        If objDs.Tables("temp_table").Rows.Count = 0 Then Exit Sub
        Dim i As Integer
        For i = objDs.Tables("temp_table").Rows.Count - 1 To 0 Step -1
            Dim haveHit As Boolean = False
            If objDs.Tables("temp_table").Rows(i).Item("编号").ToString.Trim <> String.Empty Then
                haveHit = True
            ElseIf objDs.Tables("temp_table").Rows(i).Item("品名规格").ToString.Trim <> String.Empty Then
                haveHit = True
            ElseIf objDs.Tables("temp_table").Rows(i).Item("单位").ToString.Trim <> String.Empty Then
                haveHit = True
            ElseIf objDs.Tables("temp_table").Rows(i).Item("数量") <> 0 Then
                haveHit = True
            ElseIf objDs.Tables("temp_table").Rows(i).Item("单价") <> 0 Then
                haveHit = True
            ElseIf objDs.Tables("temp_table").Rows(i).Item("金额") <> 0 Then
                haveHit = True
            End If
            If haveHit = False Then objDs.Tables("temp_table").Rows.Remove(objDs.Tables("temp_table").Rows(i))
            haveHit = False

        Next
    End Sub

    ''' <summary>
    ''' True when any b_bj row carries this number, whatever its department.
    ''' </summary>
    Public Function mySeekNobj(ByVal strNO As String) As Boolean
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        If objDs.Tables("temp_danno") IsNot Nothing Then objDs.Tables("temp_danno").Clear()
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select DISTINCT 单号 from b_bj where 单号=@danno", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@danno", strNO.ToString.Trim)
        objSqladp.Fill(objDs, "temp_danno")
        If objDs.Tables("temp_danno").Rows.Count = 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Same existence test, with no department filter; the save and print paths rely on it.
    ''' </summary>
    Public Function mySeekNo(ByVal StrNO As String) As Boolean
        mySeekNo = False
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select * from b_bj  where 单号=@danno", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@danno", StrNO.ToString.Trim)
        If objDs.Tables("temp_find") IsNot Nothing Then objDs.Tables("temp_find").Clear()
        objSqladp.Fill(objDs, "temp_find")
        If objDs.Tables("temp_find").Rows.Count = 0 Then
            mySeekNo = False
        Else
            mySeekNo = True
        End If
    End Function
    ''' <summary>
    ''' Writes one b_bj row per grid line, repeating the header values on each. Outside a
    ''' transaction it opens its own connection.
    ''' </summary>
    Private Sub mySaveInsert()
        If objSqltrn Is Nothing Then
            If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
            objSqlcnn.ConnectionString = myCls.SqlCnnTxt
            objSqlcnn.Open()
        End If

        Dim leibie As String = cmbLui.Text.ToString.Trim
        Dim custno As String = txtCustNO.Text.ToString.Trim
        Dim custname As String = txtCustName.Text.ToString.Trim
        Dim danno As String = txtNO.Text.ToString.Trim
        Dim datetime As Date = dtp1.Value
        Dim bm As String = cmbBM.Text.ToString.Trim
        Dim myrow As DataRow
        Dim remindTime As Date
        Dim remindHit As String
        Dim yewu As String = cmbYeWu.Text.ToString.Trim
        Dim zhishu As Integer = tb.Value
        Dim cbprice, price, count, sumprice As Double
        Dim bh, mc, sql, dw As String

        ' The reminder time is stored either way; only the 提醒状况 text differs. The date part comes
        ' from dtp2, hh is the hour and ss the minute, so hh 10 and ss 0 parse as 10:00 on that
        ' date.
        If chk1.Checked Then
            remindHit = "提醒"
            remindTime = CDate(dtp2.Value.ToString("yyyy-MM-dd") & " " & hh.Value & ":" & ss.Value)
        Else
            remindHit = "不提醒"
            remindTime = CDate(dtp2.Value.ToString("yyyy-MM-dd") & " " & hh.Value & ":" & ss.Value)
        End If

        For Each myrow In objDs.Tables("temp_table").Rows
            bh = myrow.Item("编号").ToString.Trim
            mc = myrow.Item("品名规格").ToString.Trim
            dw = myrow.Item("单位").ToString.Trim
            ' The cell value passes through its string form and back to Double under the current
            ' culture; it is sent as a string again below.
            count = myrow.Item("数量").ToString.Trim
            price = myrow.Item("单价").ToString.Trim
            sumprice = myrow.Item("金额").ToString.Trim
            cbprice = myrow.Item("单价成本").ToString.Trim
            sql = "insert into  b_bj (客户类别,客户编号,收货单位,单号,日期,编号,品名规格,单位,数量,单价,金额,发货单位,报价人,成本单价,提醒状况,提醒日期,成交指数) values (@leibie,@custno," & _
            "@custname,@danno,@datetime,@bh,@mc,@dw,@count,@price,@sumprice,@bm,@yewu,@cbprice,@remindHit,@remindTime,@zhishu)"
            ' objSqltrn is Nothing except on the replace path, so each command joins the
            ' transaction only when one exists.
            objSqladp.InsertCommand = New SqlClient.SqlCommand(sql, objSqlcnn, objSqltrn)
            With objSqladp.InsertCommand.Parameters
                .AddWithValue("@leibie", leibie)
                .AddWithValue("@custno", custno)
                .AddWithValue("@custname", custname)
                .AddWithValue("@danno", danno)
                .AddWithValue("@datetime", datetime)
                .AddWithValue("@bh", bh)
                .AddWithValue("@mc", mc)
                .AddWithValue("@dw", dw)
                .AddWithValue("@count", CStr(count))
                .AddWithValue("@price", CStr(price))
                .AddWithValue("@sumprice", CStr(sumprice))
                .AddWithValue("@bm", bm)
                .AddWithValue("@yewu", yewu)
                .AddWithValue("@cbprice", CStr(cbprice))
                .AddWithValue("@remindHit", remindHit)
                .AddWithValue("@remindTime", remindTime.ToString)
                .AddWithValue("@zhishu", zhishu.ToString.Trim)
            End With
            objSqladp.InsertCommand.ExecuteNonQuery()
        Next
    End Sub
    ''' <summary>
    ''' Deletes every line of the given number. It runs inside the transaction when replacing, and
    ''' on its own connection when voiding.
    ''' </summary>
    Private Sub myDeleteWhereDanNO(ByVal danNO As String)
        If objSqltrn Is Nothing Then
            If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
            objSqlcnn.ConnectionString = myCls.SqlCnnTxt
            objSqlcnn.Open()
        End If
        objSqladp.DeleteCommand = New SqlClient.SqlCommand("delete from b_bj where 单号=@danno", objSqlcnn, objSqltrn)
        objSqladp.DeleteCommand.Parameters.AddWithValue("@danno", danNO.ToString.Trim)
        objSqladp.DeleteCommand.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Flags the number whenever its first two characters differ from SystemBMNO, as the user
    ''' types.
    ''' </summary>
    Private Sub txtNO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNO.TextChanged
        If Strings.Left(txtNO.Text.ToString.Trim, 2) <> SystemBMNO.Trim Then
            Me.ErrPro.SetError(txtNO, "单号的前两位必需为：" & SystemBMNO)
        Else
            Me.ErrPro.SetError(txtNO, "")
        End If
    End Sub


    ''' <summary>
    ''' Needs the delete permission and a confirmation, then deletes, logs, refreshes the cursor and
    ''' starts a new document. A number absent from the database simply deletes nothing.
    ''' </summary>
    Private Sub 废除本单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 废除本单据ToolStripMenuItem.Click
        If myCls.myReadUserSet(SystemLoginName, myQx.Bjmang.DelBj.SystemStr.Trim) = False Then
            If My.Forms.m_Main IsNot Nothing Then
                Main.TimerStart("您没有［删除报价单据］的权限......")
                Exit Sub
            End If
        ElseIf MessageBox.Show("确定要删除当前的单据：" & txtNO.Text.ToString.Trim & "吗？.......", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = MsgBoxResult.Yes Then
            myDeleteWhereDanNO(txtNO.Text.ToString.Trim)
            myCls.WriteSqlLog(SystemLoginName, Date.Now, "废除单据：" & txtNO.Text.ToString.Trim)
            myTable.Refresh()
            myNewDan()
        End If
    End Sub


    Private Sub 废除本单据FToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 废除本单据FToolStripMenuItem.Click
        废除本单据ToolStripMenuItem_Click(sender, e)
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        gotodan.ShowDialog()
    End Sub
    ''' <summary>
    ''' Header fields come from the first stored row; every stored row becomes a grid line. When the
    ''' number is not found the form is left unchanged apart from clearing the error marks.
    ''' </summary>
    Public Sub myDisplayDanInDataGridView(ByVal DanNO As String)
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = myCls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select * from b_bj  where 单号=@danno", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@danno", DanNO.ToString.Trim)
        If objDs.Tables("temp_newtable") IsNot Nothing Then objDs.Tables("temp_newtable").Clear()
        objSqladp.Fill(objDs, "temp_newtable")
        If objDs.Tables("temp_newtable").Rows.Count > 0 Then
            cmbLui.Text = objDs.Tables("temp_newtable").Rows(0).Item("客户类别").ToString.Trim
            txtCustNO.Text = objDs.Tables("temp_newtable").Rows(0).Item("客户编号").ToString.Trim
            txtCustName.Text = objDs.Tables("temp_newtable").Rows(0).Item("收货单位").ToString.Trim
            txtNO.Text = objDs.Tables("temp_newtable").Rows(0).Item("单号").ToString.Trim
            dtp1.Value = CDate(objDs.Tables("temp_newtable").Rows(0).Item("日期").ToString.Trim)
            cmbBM.Text = objDs.Tables("temp_newtable").Rows(0).Item("发货单位").ToString.Trim
            cmbYeWu.Text = objDs.Tables("temp_newtable").Rows(0).Item("报价人").ToString.Trim
            ' Setting Value programmatically does not raise Scroll, so the handler is called to
            ' refresh the label.
            tb.Value = objDs.Tables("temp_newtable").Rows(0).Item("成交指数")
            tb_Scroll(tb, EventArgs.Empty)
            If objDs.Tables("temp_newtable").Rows(0).Item("提醒状况").ToString.Trim = "提醒" Then
                ' Same Unchecked-first step as in myNewDan, so a box left Indeterminate really
                ' becomes Checked.
                chk1.CheckState = CheckState.Unchecked
                chk1.Checked = True
                Dim time As Date = objDs.Tables("temp_newtable").Rows(0).Item("提醒日期")
                dtp2.Value = time
                hh.Value = time.Hour
                ss.Value = time.Minute
            ElseIf objDs.Tables("temp_newtable").Rows(0).Item("提醒状况").ToString.Trim = "不提醒" Then
                chk1.CheckState = CheckState.Unchecked
                chk1.Checked = False
                Dim time As Date = objDs.Tables("temp_newtable").Rows(0).Item("提醒日期")
                dtp2.Value = time
                hh.Value = time.Hour
                ss.Value = time.Minute
            Else
                ' Any stored status other than the two known texts is shown as Indeterminate; the
                ' reminder time is still loaded.
                chk1.CheckState = CheckState.Indeterminate
                Dim time As Date = objDs.Tables("temp_newtable").Rows(0).Item("提醒日期")
                dtp2.Value = time
                hh.Value = time.Hour
                ss.Value = time.Minute
            End If

            myDataset()
            Dim dr As DataRow
            Dim bianhao, mingcheng, danwei As String
            Dim cbprice, price, count, sumprice As Double
            For Each dr In objDs.Tables("temp_newtable").Rows
                bianhao = dr("编号").ToString.Trim
                mingcheng = dr("品名规格").ToString.Trim
                danwei = dr("单位").ToString.Trim
                count = dr("数量")
                price = dr("单价")
                sumprice = dr("金额")
                cbprice = dr("成本单价")
                ' Values are positional and match myDataset's column order; the stored 成本单价 fills
                ' 单价成本.
                objDs.Tables("temp_table").Rows.Add(bianhao, mingcheng, danwei, count, price, sumprice, cbprice)
            Next
            mySumJE()
        End If
        ' Clears the header marks, including the prefix mark that setting txtNO may have raised;
        ' grid cell errors belong to the rebuilt table and are already gone.
        ErrPro.Clear()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        '下一条
        If myTable.getRows > 0 Then
            myTable.NextRecord()
            myDisplayDanInDataGridView(myTable.Text)
            If myTable.Bottom Then MsgBox("已到最后一张单据......", MsgBoxStyle.Information, "提示窗口")
        Else
            MsgBox("没有要显示的记录......", MsgBoxStyle.Information, "提示窗口")
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        '上一条
        If myTable.getRows > 0 Then
            myTable.PreviousRecord()
            myDisplayDanInDataGridView(myTable.Text)
            If myTable.Top Then MsgBox("已到第一张单据......", MsgBoxStyle.Information, "提示窗口")
        Else
            MsgBox("没有要显示的记录......", MsgBoxStyle.Information, "提示窗口")
        End If
    End Sub

    Private Sub 保存单据SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存单据SToolStripMenuItem.Click
        ToolStripButton4_Click(sender, e)
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        myCls.MyHelp()
    End Sub

    Private Sub tb_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb.Scroll
        lb.Text = tb.Value.ToString.Trim & "%成交指数"
    End Sub
    ''' <summary>
    ''' Printing needs the number to exist in b_bj; unsaved on-screen edits are not checked.
    ''' </summary>
    Public Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If mySeekNo(txtNO.Text.ToString.Trim) Then
            bjPrintset.ShowDialog()
        Else
            MsgBox("系统在数据库中没有找到当前的单据，请先保存，再打印......", MsgBoxStyle.Exclamation, "提示窗口")
        End If

    End Sub

    Private Sub 上一张单据PToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 上一张单据PToolStripMenuItem.Click
        ToolStripButton5_Click(sender, e)
    End Sub

    Private Sub 下一张单据XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 下一张单据XToolStripMenuItem.Click
        ToolStripButton6_Click(sender, e)
    End Sub

    Private Sub 指定到单据SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 指定到单据SToolStripMenuItem.Click
        ToolStripButton7_Click(sender, e)
    End Sub

    Private Sub 打印PToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打印PToolStripMenuItem.Click
        ToolStripButton8_Click(sender, e)
    End Sub

End Class
