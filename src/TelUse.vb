' Windows form that records one telephone follow-up call against either a company customer (with a
' contact and the contact's department) or an individual customer, gives it a serial number, saves
' it to b_tel and previews or prints it from a report file. All database work shares one
' connection, one data adapter and one DataSet held as fields. Each routine closes and reopens the
' connection with mycls's connection string, sets a new SelectCommand for each query, and clears
' or drops its own named table before filling it. Leaving the customer number or name field looks
' up the other one, and for companies reloads the contact list; choosing a contact then fetches
' that contact's department. Saving checks permission and the required fields, then inserts the
' record, or, after the user confirms, replaces a record with the same serial inside a
' transaction.
Option Explicit On

Imports System.Data.SqlClient
Public Class TelUse
    ''' <summary>
    ''' Helper used here for the connection string, permission checks, the SQL log, help and printer
    ''' setup.
    ''' </summary>
    Dim mycls As New sqlset()
    Dim objSqlcnn As New System.Data.SqlClient.SqlConnection
    Dim objSqlcmm As New System.Data.SqlClient.SqlCommand
    Dim objSqladp As New System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Holds every temporary table the form fills (temp_dd, temp_tellui, temp_yewu, temp_linkman,
    ''' temp_getinf, temp_getltd, temp_link, temp_bmlink, temp_find, ltd_temp). Some names are
    ''' reused by several routines, so each fill empties the table first.
    ''' </summary>
    Dim objDs As New DataSet

    ''' <summary>
    ''' Builds the next serial for the current department by adding one to the department's highest
    ''' stored number and keeping its width. For example, a maximum of "0041" becomes 42, which is
    ''' padded with two zeros to "0042". A maximum of "9999" becomes "10000": the width can grow,
    ''' but it never shrinks.
    ''' </summary>
    Private Function myGetNO() As String
        '获取最大的单号，并自动添加一个序列号
        Dim mystr As String = "select  max(no) as 单号  from b_tel WHERE yewuBM=@yewuBM"
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        ' Fill appends to an existing table, so the earlier result is cleared first. Otherwise
        ' Rows(0) could still be an old maximum.
        If Not objDs.Tables("temp_dd") Is Nothing Then objDs.Tables("temp_dd").Clear()
        objSqladp.SelectCommand = New SqlCommand(mystr, objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@yewuBM", SystemBM)
        objSqladp.Fill(objDs, "temp_dd")
        Dim maxno As String = ""
        If objDs.Tables("temp_dd").Rows.Count > 0 Then
            maxno = objDs.Tables("temp_dd").Rows(0).Item("单号").ToString.Trim
            ' MAX over no matching rows returns a single NULL row, and NULL's ToString is empty,
            ' so an empty value means the department has no records yet.
            If maxno.ToString.Trim <> String.Empty Then
                Dim myZDcrNum As Integer
                Dim myNumber As Integer = maxno.Length
                ' With the string on the left and 1 on the right, VB adds numerically, so leading
                ' zeros are dropped here and put back on the next two lines.
                maxno = maxno + 1
                ' The number of zeros is the old width minus the new width, never negative. Left
                ' caps the padding at ten zeros.
                myZDcrNum = Math.Max(0, myNumber - maxno.Length)
                maxno = Microsoft.VisualBasic.Left("0000000000", myZDcrNum) & maxno
            Else
                ' First record for the department: SystemBMNO followed by eight zeros.
                maxno = SystemBMNO & "00000000"
            End If
        End If
        Return maxno
    End Function

    ''' <summary>
    ''' The department list must be loaded before the serial is generated. Loading it also fills the
    ''' caller list for the user's own department.
    ''' </summary>
    Private Sub TelUse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mySetcmbBM()
        mySetcmbTelLui()
        '获取最大的单号，并自动添加一个序列号
        mskNo.Text = myGetNO()
    End Sub

    ''' <summary>
    ''' Call types are shown as the name followed by the bracketed type number, but the bound value
    ''' is the name alone. mySave stores that value.
    ''' </summary>
    Private Sub mySetcmbTelLui()
        '电话类型下拉框
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select rtrim(luiName)+ ' ［' +rtrim(luiNo)+'］' as displayStr,luiName  from b_tellui ", objSqlcnn)
        If Not objDs.Tables("temp_tellui") Is Nothing Then objDs.Tables("temp_tellui").Clear()
        objSqladp.Fill(objDs, "temp_tellui")
        cmbTelLui.DataSource = objDs.Tables("temp_tellui")
        cmbTelLui.DisplayMember = "displayStr"
        cmbTelLui.ValueMember = "LuiName"
    End Sub
    ''' <summary>
    ''' Fixes the caller's department to the logged-in user's department and locks the combo, so
    ''' only staff of that department can be chosen as caller.
    ''' </summary>
    Private Sub mySetcmbBM()
        '默认回访人部门
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select bmname from b_bm", objSqlcnn)
        If Not objDs.Tables("temp_yewu") Is Nothing Then objDs.Tables("temp_yewu").Clear()
        objSqladp.Fill(objDs, "temp_yewu")
        cmbBM.DataSource = objDs.Tables("temp_yewu")
        cmbBM.DisplayMember = "bmname"
        cmbBM.ValueMember = "bmname"
        ' Select by the trimmed department name first; the next line covers runtimes that compare
        ' against the padded column value.
        cmbBM.SelectedValue = SystemBM.Trim()
        ' Mono matches SelectedValue exactly, where .NET's DataView ignores bmname's nchar(10) padding.
        If cmbBM.SelectedIndex < 0 Then cmbBM.SelectedIndex = cmbBM.FindStringExact(SystemBM.Trim().PadRight(10))
        cmbBM.Enabled = False
        ' Called explicitly so the caller list matches the final selection, whichever change
        ' events fired while the data source was being bound.
        mySetcmbYewu(cmbBM.Text.ToString.Trim())
    End Sub
    ''' <summary>
    ''' Only marks an empty department with the error provider; saving repeats this check.
    ''' </summary>
    Private Sub cmbBM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBM.LostFocus
        If cmbBM.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(cmbBM, "请选择回访人部门......")
        Else
            ErrPro.SetError(cmbBM, "")
        End If
    End Sub
    ''' <summary>
    ''' Keeps the caller list in step with the department, even though the combo is disabled after
    ''' loading.
    ''' </summary>
    Private Sub cmbBM_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBM.SelectedValueChanged
        mySetcmbYewu(cmbBM.Text.ToString.Trim())
    End Sub
    ''' <summary>
    ''' Fills the caller combo with staff from b_yewu in the given department. The value shown and
    ''' the value stored are both ywName.
    ''' </summary>
    Private Sub mySetcmbYewu(ByVal bmName As String)
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select ywName,rtrim(ywname) + '［' + rtrim(zhiwu) +'］' as displayStr from b_yewu where bmname=@bmname", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@bmname", bmName)
        If Not objDs.Tables("temp_linkman") Is Nothing Then objDs.Tables("temp_linkman").Clear()
        objSqladp.Fill(objDs, "temp_linkman")
        cmbywName.DataSource = objDs.Tables("temp_linkman")
        cmbywName.DisplayMember = "ywName"
        cmbywName.ValueMember = "ywName"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        mycls.MyHelp()
    End Sub

    ''' <summary>
    ''' After the type setup dialog closes, the call-type list is reloaded so types added in the
    ''' dialog can be chosen.
    ''' </summary>
    Private Sub 电话回访类型设置TToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 电话回访类型设置TToolStripMenuItem.Click
        '电话类型设置
        telluiSet.ShowDialog()
        mySetcmbTelLui()
    End Sub

    ''' <summary>
    ''' Looks up an individual customer by the number typed in. The name is filled from the first
    ''' match; if nothing matches, the name is cleared and the number is flagged.
    ''' </summary>
    Private Sub txtinfNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtinfNo.LostFocus
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select LinkManNo,LinkManName from b_individual where LinkManNo=@LinkManNo", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@LinkManNo", txtinfNo.Text.ToString.Trim)
        If Not objDs.Tables("temp_getinf") Is Nothing Then objDs.Tables("temp_getinf").Clear()
        objSqladp.Fill(objDs, "temp_getinf")
        ' temp_getinf is shared with the name lookup below, which is why it was cleared before
        ' filling.
        If objDs.Tables("temp_getinf").Rows.Count = 0 Then
            ErrPro.SetError(txtinfNo, "此客户编号不存在，请重新输入...")
            txtinfName.Text = ""
        Else
            txtinfName.Text = objDs.Tables("temp_getinf").Rows(0).Item("LinkManName").ToString.Trim
            ErrPro.SetError(txtinfNo, "")
        End If
    End Sub

    ''' <summary>
    ''' Typing clears any earlier "not found" mark. The next lookup happens when focus leaves the
    ''' box.
    ''' </summary>
    Private Sub txtinfNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtinfNo.TextChanged
        ErrPro.SetError(txtinfNo, "")
    End Sub

    ''' <summary>
    ''' The reverse of txtinfNo_LostFocus: it finds the number from the exact trimmed name. When
    ''' several customers share the name, the first row returned is used.
    ''' </summary>
    Public Sub txtinfName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtinfName.LostFocus
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select LinkManNo,LinkManName from b_individual where LinkManName=@LinkManName", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@LinkManName", txtinfName.Text.ToString.Trim)
        If Not objDs.Tables("temp_getinf") Is Nothing Then objDs.Tables("temp_getinf").Clear()
        objSqladp.Fill(objDs, "temp_getinf")
        If objDs.Tables("temp_getinf").Rows.Count = 0 Then
            ErrPro.SetError(txtinfName, "此客户编号不存在，请重新输入...")
            txtinfNo.Text = ""
        Else
            txtinfNo.Text = objDs.Tables("temp_getinf").Rows(0).Item("LinkManNo").ToString.Trim
            ErrPro.SetError(txtinfName, "")
        End If
    End Sub

    Private Sub txtinfName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtinfName.TextChanged
        ErrPro.SetError(txtinfName, "")
    End Sub

    ''' <summary>
    ''' Looks up a company customer by number, fills or clears the company name, and then reloads
    ''' that company's contacts.
    ''' </summary>
    Private Sub txtltdno_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtltdno.LostFocus
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select LtdNO,LtdName from b_ltd where LtdNo=@LtdNo", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@LtdNo", txtltdno.Text.ToString.Trim)
        If Not objDs.Tables("temp_getltd") Is Nothing Then objDs.Tables("temp_getltd").Clear()
        objSqladp.Fill(objDs, "temp_getltd")
        If objDs.Tables("temp_getltd").Rows.Count = 0 Then
            ErrPro.SetError(txtltdno, "此公司客户编号不存在，请重新输入......")
            txtltdName.Text = ""
        Else
            txtltdName.Text = objDs.Tables("temp_getltd").Rows(0).Item("LtdName").ToString.Trim
            ErrPro.SetError(txtltdno, "")
        End If
        ' Runs on both the found and not-found paths. If the number is empty, mycmbSetLinkMan
        ' leaves the current contact list as it is.
        mycmbSetLinkMan()
    End Sub

    Private Sub txtltdno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtltdno.TextChanged
        ErrPro.SetError(txtltdno, "")
    End Sub

    ''' <summary>
    ''' Binds the contact combo to the contacts in b_LinkMan whose ParentNO is the current company
    ''' number.
    ''' </summary>
    Private Sub mycmbSetLinkMan()
        If txtltdno.Text.ToString.Trim <> String.Empty Then
            If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
            objSqlcnn.ConnectionString = mycls.SqlCnnTxt
            objSqlcnn.Open()
            objSqladp.SelectCommand = New SqlCommand("select LinkManNo,LinkMan,zhiwu,rtrim(LinkMan) + ' ［' + rtrim(LinkManNO)+ '］' as displayStr from b_LinkMan where ParentNO=@ParentNO", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@ParentNO", txtltdno.Text.ToString.Trim)
            ' Refilling the bound table would select a row mid-Fill, whose lookup closes the connection.
            If Not objDs.Tables("temp_link") Is Nothing Then objDs.Tables.Remove("temp_link")
            objSqladp.Fill(objDs, "temp_link")
            cmbLinkMan.DataSource = objDs.Tables("temp_link")
            cmbLinkMan.DisplayMember = "LinkMan"
            cmbLinkMan.ValueMember = "LinkMan"
            ' Starts with no contact chosen, so the user has to pick one. The resulting index
            ' change reaches myGetLinkManBM, which clears the department when the combo text is
            ' empty.
            cmbLinkMan.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Only marks an empty contact; saving repeats this check.
    ''' </summary>
    Private Sub cmbLinkMan_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLinkMan.LostFocus
        If cmbLinkMan.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(cmbLinkMan, "请选择联系人......")
        Else
            ErrPro.SetError(cmbLinkMan, "")
        End If
    End Sub

    ''' <summary>
    ''' Any exception from the department lookup is discarded and the department box keeps its
    ''' previous text. This covers cases such as no matching contact row, or no selected value while
    ''' the list is being rebound.
    ''' </summary>
    Private Sub cmbLinkMan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLinkMan.SelectedIndexChanged
        Try
            myGetLinkManBM()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the contact department from b_LinkMan, using the selected contact and the current
    ''' company number.
    ''' </summary>
    Private Sub myGetLinkManBM()
        If cmbLinkMan.Text.ToString.Trim = String.Empty Then
            txtlinkmanBM.Text = String.Empty
            Exit Sub
        End If
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        ' Matches on the contact name within the current company. If names repeat there, the
        ' first returned row gives the department.
        objSqladp.SelectCommand = New SqlCommand("select bm from b_LinkMan where LinkMan=@LinkMan and ParentNO=@ParentNO", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@LinkMan", cmbLinkMan.SelectedValue.ToString.Trim)
        objSqladp.SelectCommand.Parameters.AddWithValue("@ParentNO", txtltdno.Text.ToString.Trim)
        If Not objDs.Tables("temp_bmlink") Is Nothing Then objDs.Tables("temp_bmlink").Clear()
        objSqladp.Fill(objDs, "temp_bmlink")
        ' Throws when no row matched. The Try in cmbLinkMan_SelectedIndexChanged absorbs the
        ' exception.
        txtlinkmanBM.Text = objDs.Tables("temp_bmlink").Rows(0).Item("bm").ToString.Trim
    End Sub
    ''' <summary>
    ''' The reverse of txtltdno_LostFocus: it finds the company number from the exact name, then
    ''' reloads the contacts for the number it found.
    ''' </summary>
    Public Sub txtltdName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtltdName.LostFocus
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select LtdNO,LtdName from b_ltd where LtdName=@LtdName", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@LtdName", txtltdName.Text.ToString.Trim)
        If Not objDs.Tables("temp_getltd") Is Nothing Then objDs.Tables("temp_getltd").Clear()
        objSqladp.Fill(objDs, "temp_getltd")
        If objDs.Tables("temp_getltd").Rows.Count = 0 Then
            ErrPro.SetError(txtltdName, "此公司客户名称不存在，请重新输入......")
            txtltdno.Text = ""
        Else
            txtltdno.Text = objDs.Tables("temp_getltd").Rows(0).Item("LtdNo").ToString.Trim
            ErrPro.SetError(txtltdName, "")
        End If
        mycmbSetLinkMan()
    End Sub

    Private Sub txtltdName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtltdName.TextChanged
        ErrPro.SetError(txtltdName, "")
    End Sub

    ''' <summary>
    ''' Validation stops at the first failing rule, marks that field and moves focus to it. Nothing
    ''' is saved until every rule passes.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The permission check runs before any field is examined. The message appears only while
        ' the main form is open.
        If mycls.myReadUserSet(SystemLoginName, myQx.TelMang.NewTel.SystemStr.Trim) = False Then
            If My.Forms.m_Main IsNot Nothing Then Main.TimerStart("您没有［新建电话记录］的权限......")
            Exit Sub
        End If
        If cmbTelLui.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(cmbTelLui, "请选择一个电话类型。" & vbCr & "如果没有内容可供选择，可以右击该下拉框，选择‘电话回访类型设置’")
            Exit Sub
        ElseIf TabCust.SelectedTab.Text.ToString.Trim = "公司类型的客户" And txtltdno.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtltdno, "请输入客户编号......")
            txtltdno.Focus()
            Exit Sub
        ElseIf TabCust.SelectedTab.Text.ToString.Trim = "公司类型的客户" And txtltdName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtltdName, "请输入客户名称......")
            txtltdName.Focus()
            Exit Sub
        ElseIf TabCust.SelectedTab.Text.ToString.Trim = "公司类型的客户" And cmbLinkMan.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(cmbLinkMan, "请选择联系人....")
            cmbLinkMan.Focus()
            Exit Sub
        ElseIf TabCust.SelectedTab.Text.ToString.Trim = "公司类型的客户" And txtlinkmanBM.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtlinkmanBM, "请输入联系人部门......")
            txtlinkmanBM.Focus()
            Exit Sub
        ElseIf TabCust.SelectedTab.Text.ToString.Trim = "个人类型的客户" And txtinfNo.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtinfNo, "请输入客户编号......")
            txtinfNo.Focus()
            Exit Sub
        ElseIf TabCust.SelectedTab.Text.ToString.Trim = "个人类型的客户" And txtinfName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtinfName, "请输入客户名称......")
            txtinfName.Focus()
            Exit Sub
        ElseIf cmbBM.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(cmbBM, "请选择回访人部门......")
            cmbBM.Focus()
            Exit Sub
        ElseIf cmbywName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(cmbywName, "请选择一个回访人......")
            cmbywName.Focus()
            Exit Sub
        ElseIf chkNext.Checked = True And cmbNextStr.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(cmbNextStr, "请输入提醒关键词......")
            cmbNextStr.Focus()
            Exit Sub
        ElseIf rihNote.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(rihNote, "请输入电话内容......")
            rihNote.Focus()
            Exit Sub
        Else
            ' All error marks are cleared before saving. Any exception from mySave, including a
            ' rolled-back replace, is shown in a message box.
            ErrPro.Clear()
            Try
                mySave()
                ' Refreshes the management form's grid only if that form is open.
                If My.Forms.m_telmang IsNot Nothing Then telmang.mySetDataGridView(telmang.myGetForStr())
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, "提示窗口")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Reads every value from the form, then checks whether the serial in mskNo is already stored.
    ''' A new serial is inserted directly. An existing one is replaced only if the user answers Yes.
    ''' </summary>
    Private Sub mySave()
        '使用数据适配器保存数据
        Dim dtp1Str As Date = dtp1.Value
        ' The stored call type is the bound name, not the displayed text with its bracketed
        ' number.
        Dim TelLui As String = cmbTelLui.SelectedValue.ToString.Trim '电话类型
        Dim CustLui As String  '客户类型：公司和个人
        Dim CustNo As String     '客户编号
        Dim CustName As String    '客户名称
        Dim CustLinkMan As String  '客户联系人
        Dim CustLinkBM As String  '客户部门
        ' The company fields are used only when the selected tab is named Page1. Any other tab
        ' saves as an individual customer with an empty contact and contact department.
        If TabCust.SelectedTab.Name.ToString.Trim = "Page1" Then
            CustLui = "公司类型"
            CustNo = txtltdno.Text.ToString.Trim
            CustName = txtltdName.Text.ToString.Trim
            CustLinkMan = cmbLinkMan.Text.ToString.Trim
            CustLinkBM = txtlinkmanBM.Text.ToString.Trim
        Else
            CustLui = "个人类型"
            CustNo = txtinfNo.Text.ToString.Trim
            CustName = txtinfName.Text.ToString.Trim
            CustLinkMan = ""
            CustLinkBM = ""
        End If
        Dim yewuBM As String = cmbBM.Text.ToString.Trim    '业务人员的部门
        Dim yewuName As String = cmbywName.Text.ToString.Trim '业务人员的名字
        Dim NextYesOrNo As String    '下次回访提醒
        If chkNext.Checked = True Then
            NextYesOrNo = "提醒"
        Else
            NextYesOrNo = "不提醒"
        End If
        Dim NextTelTime As Date  '提醒时间
        ' The reminder time is assembled as text from the date picker and the two numeric pickers,
        ' then converted implicitly to Date. For example, hour 9 and minute 5 give text ending in
        ' " 9:5". The numbers are not zero-padded.
        NextTelTime = dtp2.Value.ToString("yyyy-MM-dd") & " " & CType(hh.Value, String) & ":" & CType(ss.Value, String)
        Dim NextTelStr As String '提醒关键词
        NextTelStr = cmbNextStr.Text.ToString.Trim
        Dim TelNote As String '电话内容,
        TelNote = rihNote.Text.TrimEnd
        Dim myStr As String = "insert into b_tel (date ,TelLui ,CustLui ,CustNo,CustName,CustLinkMan ,CustLinkBM,yewuBM,yewuName,NextYesOrNo ,NextTelTime,TelStr,TelNote,no) values (@date ,@TelLui ,@CustLui ,@CustNo,@CustName,@CustLinkMan ,@CustLinkBM,@yewuBM,@yewuName,@NextYesOrNo ,@NextTelTime,@TelStr,@TelNote,@no)"
        ' The command holds the shared connection object. That connection is reopened just below,
        ' so the command runs on an open connection when it executes.
        Dim myInsCmd As New SqlCommand(myStr, objSqlcnn)
        ' Dates are sent as typed date values, so no culture-dependent text conversion is involved.
        myInsCmd.Parameters.AddWithValue("@date", dtp1Str)
        myInsCmd.Parameters.AddWithValue("@TelLui", TelLui)
        myInsCmd.Parameters.AddWithValue("@CustLui", CustLui)
        myInsCmd.Parameters.AddWithValue("@CustNo", CustNo)
        myInsCmd.Parameters.AddWithValue("@CustName", CustName)
        myInsCmd.Parameters.AddWithValue("@CustLinkMan", CustLinkMan)
        myInsCmd.Parameters.AddWithValue("@CustLinkBM", CustLinkBM)
        myInsCmd.Parameters.AddWithValue("@yewuBM", yewuBM)
        myInsCmd.Parameters.AddWithValue("@yewuName", yewuName)
        myInsCmd.Parameters.AddWithValue("@NextYesOrNo", NextYesOrNo)
        myInsCmd.Parameters.AddWithValue("@NextTelTime", NextTelTime)
        myInsCmd.Parameters.AddWithValue("@TelStr", NextTelStr)
        myInsCmd.Parameters.AddWithValue("@TelNote", TelNote)
        myInsCmd.Parameters.AddWithValue("@no", mskNo.Text.Trim)
        '先搜索一下该序列号是否已存在
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        If Not objDs.Tables("temp_find") Is Nothing Then objDs.Tables("temp_find").Clear()
        objSqladp.SelectCommand = New SqlCommand("select no from b_tel where no=@no", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@no", mskNo.Text.Trim)
        objSqladp.Fill(objDs, "temp_find")
        If objDs.Tables("temp_find").Rows.Count > 0 Then
            If MessageBox.Show("此电话记录的序列号：" & mskNo.Text.Trim & "已存在，要替换它吗？" & vbCr & vbCr & "双击序列号输入框可以重新生成一个序列号。", "提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                objSqladp.DeleteCommand = New SqlCommand("delete from  b_tel where no=@no", objSqlcnn)
                objSqladp.DeleteCommand.Parameters.AddWithValue("@no", mskNo.Text.Trim)
                ' The delete and the insert happen in one transaction. If the insert fails, the
                ' old record survives.
                Dim myTran As SqlTransaction = objSqlcnn.BeginTransaction()
                Try
                    objSqladp.DeleteCommand.Transaction = myTran
                    objSqladp.DeleteCommand.ExecuteNonQuery()
                    objSqladp.InsertCommand = myInsCmd
                    objSqladp.InsertCommand.Transaction = myTran
                    objSqladp.InsertCommand.ExecuteNonQuery()
                    myTran.Commit()
                Catch
                    myTran.Rollback()
                    ' Rethrows after rolling back, so btnSave_Click reports the error. The log
                    ' entry and the success message are skipped in that case.
                    Throw
                End Try
                mycls.WriteSqlLog(SystemLoginName, Date.Now, "替换电话回访记录，序列号为［" & mskNo.Text.Trim & "］")
                MsgBox("替换完成......", MsgBoxStyle.Information, "提示窗口")
            Else
                ' If the user declines, nothing is written. Focus returns to the serial box, where
                ' a double-click generates a fresh serial.
                mskNo.Focus()
            End If
        Else
            ' Plain insert with no transaction, because only one statement runs.
            objSqladp.InsertCommand = myInsCmd
            objSqladp.InsertCommand.ExecuteNonQuery()
            mycls.WriteSqlLog(SystemLoginName, Date.Now, "新增电话回访记录，序列号为［" & mskNo.Text.Trim & "］")
            MsgBox("保存完成......", MsgBoxStyle.Information, "提示窗口")
        End If
    End Sub
    ''' <summary>
    ''' Sets the hint about the right-click type setup menu each time the combo gains focus.
    ''' </summary>
    Private Sub cmbTelLui_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTelLui.GotFocus
        ToolTip.SetToolTip(cmbTelLui, "右击此选项框，在弹出的快捷菜单键中选择［电话回访类型设置］可添加新的电话类型。")
    End Sub
    Private Sub cmbTelLui_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTelLui.LostFocus
        If cmbTelLui.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(cmbTelLui, "如果没有内容可供选择，可以右击该下拉框，选择‘电话回访类型设置’")
        Else
            ErrPro.SetError(cmbTelLui, "")
        End If
    End Sub
    Private Sub txtlinkmanBM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtlinkmanBM.LostFocus
        If txtlinkmanBM.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtlinkmanBM, "请输入联系人部门......")
        Else
            ErrPro.SetError(txtlinkmanBM, "")
        End If
    End Sub
    Private Sub cmbywName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbywName.LostFocus
        If cmbywName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(cmbywName, "请选择或输入回访人......")
        Else
            ErrPro.SetError(cmbywName, "")
        End If
    End Sub
    ''' <summary>
    ''' Also used as the focus-leave check for the keyword box, so the mark follows both the
    ''' checkbox and the keyword text.
    ''' </summary>
    Private Sub chkNext_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNext.CheckedChanged
        '下个回访提醒
        If chkNext.Checked = True And cmbNextStr.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(cmbNextStr, "请输入提醒关键词......")
        Else
            ErrPro.SetError(cmbNextStr, "")
        End If
    End Sub

    Private Sub cmbNextStr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNextStr.LostFocus
        chkNext_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' The call note is validated on every edit, whereas most other fields are checked when focus
    ''' leaves them.
    ''' </summary>
    Private Sub rihNote_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rihNote.TextChanged
        If rihNote.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(rihNote, "请输入电话内容......")
        Else
            ErrPro.SetError(rihNote, "")
        End If
    End Sub

    ''' <summary>
    ''' Registers the same right-click hint whenever the combo moves.
    ''' </summary>
    Private Sub cmbTelLui_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTelLui.Move
        ToolTip.SetToolTip(cmbTelLui, "右击此选项框，在弹出的快捷菜单键中选择［电话回访类型设置］可添加新的电话类型。")
    End Sub

    Private Sub Page1_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Page1.Move
        ToolTip.SetToolTip(Page1, "右击此处，在弹出的快捷菜单键中选择［选择客户］可搜索指定的客户。")
    End Sub
    Private Sub Page2_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Page2.Move
        ToolTip.SetToolTip(Page2, "右击此处，在弹出的快捷菜单键中选择［选择客户］可搜索指定的客户。")
    End Sub

    Private Sub 选择客户CToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 选择客户CToolStripMenuItem.Click
        selecust.ShowDialog()
    End Sub

    ''' <summary>
    ''' The form's one context menu is shared: a right-click on the call-type combo enables item 0
    ''' and disables item 2. The customer tabs do the reverse.
    ''' </summary>
    Private Sub cmbTelLui_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbTelLui.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            cntMenu.Items(0).Enabled = True
            cntMenu.Items(2).Enabled = False
        End If
    End Sub
    Private Sub Page1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Page1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            cntMenu.Items(0).Enabled = False
            cntMenu.Items(2).Enabled = True
        End If
    End Sub
    Private Sub Page2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Page2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            cntMenu.Items(0).Enabled = False
            cntMenu.Items(2).Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Regenerates the serial from the database, for example after the save prompt reports that the
    ''' current serial already exists.
    ''' </summary>
    Private Sub mskNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskNo.DoubleClick
        mskNo.Text = myGetNO()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintView.Click
        If mycls.myReadUserSet(SystemLoginName, myQx.TelMang.PrintTel.SystemStr.Trim) = False Then
            If My.Forms.m_Main IsNot Nothing Then Main.TimerStart("您没有［打印电话记录］的权限......")
            Exit Sub
        End If
        myPrtView()
    End Sub
    ''' <summary>
    ''' Preview works only for a record already saved under the serial shown. The report is bound to
    ''' that single row from b_tel, and its ltdName parameter is set from the first row of
    ''' b_myltdinf, or empty if that table has no rows.
    ''' </summary>
    Public Sub myPrtView()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        If Not objDs.Tables("temp_find") Is Nothing Then objDs.Tables("temp_find").Clear()
        objSqladp.SelectCommand = New SqlCommand("select * from b_tel where no=@no", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@no", mskNo.Text.Trim)
        objSqladp.Fill(objDs, "temp_find")
        If objDs.Tables("temp_find").Rows.Count > 0 Then
            ' The report file is read from the report folder under the application's startup
            ' directory.
            Dim myrptPatn As String = Application.StartupPath & "\report\rptTel" & ".rpt"
            logPrint.rptView.Enabled = True
            reportDoc.Load(myrptPatn)
            mycls.PrinterSet(reportDoc, "teldan")  '设置默认打印机
            reportDoc.SetDataSource(objDs.Tables("temp_find"))
            logPrint.rptView.ReportSource = reportDoc
            logPrint.rptView.ShowRefreshButton = False
            '获取公司名称
            objSqladp.SelectCommand = New SqlCommand("select * from b_myltdinf", objSqlcnn)
            If Not objDs.Tables("ltd_temp") Is Nothing Then objDs.Tables("ltd_temp").Clear()
            objSqladp.Fill(objDs, "ltd_temp")
            Dim ltdinfName As String = ""
            If objDs.Tables("ltd_temp").Rows.Count > 0 Then
                ltdinfName = (objDs.Tables("ltd_temp").Rows(0)("ltdName")).ToString.Trim
            End If
            ' The parameter is set after the data source is bound and before the viewer dialog
            ' opens. The log entry is written once the dialog closes.
            reportDoc.SetParameterValue("ltdName", ltdinfName)
            logPrint.ShowDialog()
            mycls.WriteSqlLog(SystemLoginName, Date.Now, "电话记录单据：" & mskNo.Text.ToString.Trim & " 打印、查看")
        Else
            MsgBox("系统在数据库中没有找到当前的单据，请先保存，再打印......", MsgBoxStyle.Exclamation, "提示窗口")
        End If
    End Sub

    ''' <summary>
    ''' The same record lookup and report setup as myPrtView, but printed straight to the configured
    ''' printer without a preview.
    ''' </summary>
    Public Sub myPrt()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        If Not objDs.Tables("temp_find") Is Nothing Then objDs.Tables("temp_find").Clear()
        objSqladp.SelectCommand = New SqlCommand("select * from b_tel where no=@no", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@no", mskNo.Text.Trim)
        objSqladp.Fill(objDs, "temp_find")
        If objDs.Tables("temp_find").Rows.Count > 0 Then
            Dim myrptPatn As String = Application.StartupPath & "\report\rptTel" & ".rpt"
            reportDoc.Load(myrptPatn)
            mycls.PrinterSet(reportDoc, "teldan")  '设置默认打印机
            reportDoc.SetDataSource(objDs.Tables("temp_find"))
            '获取公司名称
            objSqladp.SelectCommand = New SqlCommand("select * from b_myltdinf", objSqlcnn)
            If Not objDs.Tables("ltd_temp") Is Nothing Then objDs.Tables("ltd_temp").Clear()
            objSqladp.Fill(objDs, "ltd_temp")
            Dim ltdinfName As String = ""
            If objDs.Tables("ltd_temp").Rows.Count > 0 Then
                ltdinfName = (objDs.Tables("ltd_temp").Rows(0)("ltdName")).ToString.Trim
            End If
            reportDoc.SetParameterValue("ltdName", ltdinfName)
            ' Requests one collated copy of pages 1 through 100.
            reportDoc.PrintToPrinter(1, True, 1, 100)
            mycls.WriteSqlLog(SystemLoginName, Date.Now, "电话记录单据：" & mskNo.Text.ToString.Trim & " 打印")
        Else
            MsgBox("系统在数据库中没有找到当前的单据，请先保存，再打印......", MsgBoxStyle.Exclamation, "提示窗口")
        End If
    End Sub

    ''' <summary>
    ''' Returns True when b_tel already holds a record whose number equals the trimmed text of
    ''' mskNo. It shares temp_find with mySave and the print routines.
    ''' </summary>
    Private Function mySeekno(ByVal strNo As String) As Boolean
        Dim myb As Boolean = False
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        If Not objDs.Tables("temp_find") Is Nothing Then objDs.Tables("temp_find").Clear()
        objSqladp.SelectCommand = New SqlCommand("select no from b_tel where no=@no", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@no", mskNo.Text.Trim)
        objSqladp.Fill(objDs, "temp_find")
        If objDs.Tables("temp_find").Rows.Count > 0 Then
            myb = True
        Else
            myb = False
        End If
        Return myb
    End Function

    ''' <summary>
    ''' Same permission check as the preview button, then prints directly.
    ''' </summary>
    Private Sub btnPrint_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If mycls.myReadUserSet(SystemLoginName, myQx.TelMang.PrintTel.SystemStr.Trim) = False Then
            If My.Forms.m_Main IsNot Nothing Then Main.TimerStart("您没有［打印电话记录］的权限......")
            Exit Sub
        End If
        Call myPrt()
    End Sub

End Class
