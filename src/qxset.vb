' Lets an operator view and edit permission flags per user. It builds a fixed, grouped checklist
' of permission items, fills a user picker from the b_users table, and loads each item's checked
' state for the chosen user through sqlset. Each list item's Name is the key passed to
' myReadUserSet and myWriteUserSet, and it is also the key btnDefault looks up through myQx, so
' these must stay in step. The load order matters: the checklist must exist before the user list
' is bound, because selecting a user reads flags into the existing items. The user admin is shown
' read-only with every box checked and is never written; saving any other user writes a yes or no
' flag for every item.
Imports System.Data.SqlClient
Imports System.data

Public Class qxset
    'sql处理
    Dim mycls As New sqlset
    ''' <summary>
    ''' One connection reused by mysetCmb, which opens it for a single query and closes it again in
    ''' a Finally block.
    ''' </summary>
    Dim objSqlcnn As New SqlClient.SqlConnection '定义一个连接实例
    Dim objSqlcmm As New SqlClient.SqlCommand() '定义一个命令实例
    Dim objSqladp As New System.Data.SqlClient.SqlDataAdapter() '定义一个数据适配器实例
    ''' <summary>
    ''' Holds the "temp_user" table that cmbUser is bound to, so it must outlive mysetCmb; a later
    ''' call refills the same table instead of creating a new one.
    ''' </summary>
    Dim objDs As New DataSet     '定义一个数据集实例
    '数据库处理结束
    Private Sub qxset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call mycls.DoAll()
        ' Builds the checklist before the combo is bound, because binding or selecting a user
        ' leads to myReadQx, which walks lstView.Items.
        Call mysetqx()
        Call mysetCmb()
        ' qxsetUserName equal to "NO" means no fixed user, so the picker stays open; any other
        ' value picks that name and locks the picker so only that user can be edited.
        If qxsetUserName <> "NO" Then
            Me.cmbUser.Text = qxsetUserName
            Me.cmbUser.Enabled = False
        Else
            Me.cmbUser.Enabled = True
        End If
        ' Called directly so the admin lockdown or the unlock is applied to the initial selection
        ' even when no selection change event reaches the handler.
        Call cmbUser_SelectedIndexChanged(sender, e)
        ' Reads the stored flags again for the user now selected, after the handler above has set
        ' the button and list states.
        Call myReadQx()
    End Sub
    ''' <summary>
    ''' Loads every UserName from b_users into cmbUser, using the same name as both the displayed
    ''' text and the SelectedValue that the read and write methods use.
    ''' </summary>
    Private Sub mysetCmb()
        ' ConnectionString cannot be changed while the connection is open, so an open connection
        ' is closed first.
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select UserName from b_users", objSqlcnn)
        ' Fill appends rows to an existing table, so without this Clear a second call would list
        ' every user twice.
        If objDs.Tables("temp_user") IsNot Nothing Then
            objDs.Tables("temp_user").Clear()
        End If
        ' The Finally block closes the connection even when Fill fails; the exception itself still
        ' propagates to the caller, here Load.
        Try
            objSqladp.Fill(objDs, "temp_user")
        Finally
            objSqlcnn.Close()
        End Try
        ' Binding happens only after the fill. Binding may raise SelectedIndexChanged, which runs
        ' myReadQx against the checklist built earlier.
        Me.cmbUser.DataSource = objDs.Tables("temp_user")
        Me.cmbUser.DisplayMember = "username"
        Me.cmbUser.ValueMember = "username"
    End Sub
    ''' <summary>
    ''' Sets each checklist item's box from the stored flag for the selected user, passing the
    ''' item's Name as the permission key; items with no stored flag get whatever myReadUserSet
    ''' returns for them.
    ''' </summary>
    Private Sub myReadQx()
        Dim i As Int32
        ' Uses the combo's bound value rather than its text, so the name matches the b_users row
        ' exactly apart from the trimmed spaces.
        Dim username As String = Me.cmbUser.SelectedValue.ToString.Trim
        For i = 0 To Me.lstView.Items.Count - 1
            Me.lstView.Items.Item(i).Checked = mycls.myReadUserSet(username, Me.lstView.Items.Item(i).Name.Trim)
        Next i
    End Sub
    ''' <summary>
    ''' Writes a flag for every item, checked or not, rather than only the changed ones. For
    ''' example, a user with NewBj checked and DelBj unchecked gets "是" written for NewBj and "否"
    ''' for DelBj.
    ''' </summary>
    Private Sub myWriteQx()
        Dim i As Int32
        Dim username As String = Me.cmbUser.SelectedValue.ToString.Trim
        Dim YesOrNo As String = ""
        For i = 0 To Me.lstView.Items.Count - 1
            ' Reset on each pass so a value from the previous item can never carry over.
            YesOrNo = ""
            If Me.lstView.Items.Item(i).Checked = True Then
                YesOrNo = "是"
            Else
                YesOrNo = "否"
            End If
            ' Passes an empty first argument, the user name, the item key, the yes or no flag, and
            ' the item's description column, which mysetqx set as SubItems(1).
            Call mycls.myWriteUserSet("", username, Me.lstView.Items.Item(i).Name.Trim, YesOrNo, Me.lstView.Items.Item(i).SubItems.Item(1).Text.ToString)
        Next i
        ' Shown once after the loop; no per-item result from myWriteUserSet is checked here.
        MsgBox("保存完成......", MsgBoxStyle.Information, "提示窗口")
    End Sub
    ''' <summary>
    ''' Rebuilds the checklist from scratch. Columns are added after Clear because Clear removes
    ''' both items and columns. Every item's Name is the storage key used elsewhere in this form.
    ''' </summary>
    Public Sub mysetqx()
        Me.lstView.CheckBoxes = True
        Me.lstView.View = View.Details
        Me.lstView.GridLines = True '显示网格线
        Me.lstView.FullRowSelect = True '选中整行
        Me.lstView.ShowGroups = True
        Me.lstView.Clear()
        Me.lstView.Columns.Add("权限列表", 180)
        Me.lstView.Columns.Add("描述", 550)
        '产品管理！！！！！！！！！！！！！！！！！！！！！！！！！！！
        Dim ss As New ListViewGroup("产品管理方面的权限", "产品管理方面的权限")
        ss.Name = "产品管理方面的权限"
        Me.lstView.Groups.Add(ss)
        Dim myitem As ListViewItem
        ' Column 0 shows this text; the Name set next is what is stored and looked up, so renaming
        ' a Name loses any flags saved under the old key.
        myitem = New ListViewItem("新建产品类别")
        myitem.Name = "NewChanLui"
        myitem.ImageIndex = 2
        myitem.SubItems.Add("产品类别的建立...")
        Me.lstView.Items.Add(myitem)
        ' Lookup by key returns the first item with that Name, so each Name must be unique across
        ' all groups or the group would be assigned to the wrong item.
        Me.lstView.Items.Item("NewChanLui").Group = ss

        myitem = New ListViewItem("新建产品名称")
        myitem.Name = "NewChanBase"
        myitem.SubItems.Add("产品名称的建立...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewChanBase").Group = ss

        myitem = New ListViewItem("修改产品类别")
        myitem.Name = "EditChanLui"
        myitem.ImageIndex = 4
        myitem.SubItems.Add("产品类别的编辑、修改...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("EditChanLui").Group = ss

        myitem = New ListViewItem("修改产品名称")
        myitem.Name = "EditChanBase"
        myitem.SubItems.Add("产品名称的编辑、修改 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("EditChanBase").Group = ss

        myitem = New ListViewItem("删除产品信息")
        myitem.Name = "DelChanBase"
        myitem.ImageIndex = 3
        myitem.SubItems.Add("删除产品信息，包括产品类别、产品名称 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("DelChanBase").Group = ss

        myitem = New ListViewItem("产品报表打印")
        myitem.Name = "PrintChanBase"
        myitem.ImageIndex = 5
        myitem.SubItems.Add("产品报表查看、打印 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("PrintChanBase").Group = ss

        myitem = New ListViewItem("新增计量单位")
        myitem.Name = "NewDuanWei"
        myitem.ImageIndex = 2
        myitem.SubItems.Add("新增计量单位信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewDuanWei").Group = ss


        myitem = New ListViewItem("删除计量单位")
        myitem.Name = "DelDuanWei"
        myitem.ImageIndex = 3
        myitem.SubItems.Add("删除计量单位信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("DelDuanWei").Group = ss
        '客户管理！！！！！！！！！！！！！！！！！！！！！！！！！！！！
        ss = New ListViewGroup("客户管理方面的权限", "客户管理方面的权限")
        Me.lstView.Groups.Add(ss)
        myitem = New ListViewItem("新建公司类型客户")
        myitem.Name = "NewLtdCust"
        myitem.ImageIndex = 2
        myitem.SubItems.Add("公司类型客户的新建 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewLtdCust").Group = ss

        myitem = New ListViewItem("新建公司联系人")
        myitem.Name = "NewLtdCustLinkMan"
        myitem.SubItems.Add("新增公司客户的联系人 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewLtdCustLinkMan").Group = ss

        myitem = New ListViewItem("新建个人类型客户")
        myitem.Name = "NewInfCust"
        myitem.SubItems.Add("个人类型客户的新建 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewInfCust").Group = ss

        myitem = New ListViewItem("删除客户信息")
        myitem.Name = "DelCust"
        myitem.ImageIndex = 3
        myitem.SubItems.Add("删除客户信息，包括公司客户、个人客户、联系人...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("DelCust").Group = ss

        myitem = New ListViewItem("编辑客户信息")
        myitem.Name = "EditCust"
        myitem.ImageIndex = 4
        myitem.SubItems.Add("编辑客户信息，包括公司客户、个人客户 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("EditCust").Group = ss

        myitem = New ListViewItem("打印客户信息")
        myitem.Name = "PrintCust"
        myitem.ImageIndex = 5
        myitem.SubItems.Add("打印客户信息，包括公司客户、个人客户的报表打印 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("PrintCust").Group = ss


        myitem = New ListViewItem("新建客户类型")
        myitem.Name = "NewCustLui"
        myitem.ImageIndex = 2
        myitem.SubItems.Add("新建客户类型信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewCustLui").Group = ss

        myitem = New ListViewItem("删除客户类型")
        myitem.Name = "DelCustLui"
        myitem.ImageIndex = 3
        myitem.SubItems.Add("删除客户类型信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("DelCustLui").Group = ss

        myitem = New ListViewItem("新建行业类型")
        myitem.Name = "NewHangYeLui"
        myitem.ImageIndex = 2
        myitem.SubItems.Add("新建行业类型信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewHangYeLui").Group = ss

        myitem = New ListViewItem("删除行业类型")
        myitem.Name = "DelHangYeLui"
        myitem.ImageIndex = 3
        myitem.SubItems.Add("删除行业类型信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("DelHangYeLui").Group = ss

        myitem = New ListViewItem("新建客户所属区域")
        myitem.Name = "NewCustArea"
        myitem.ImageIndex = 2
        myitem.SubItems.Add("新建客户所属区域信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewCustArea").Group = ss

        myitem = New ListViewItem("删除客户所属区域")
        myitem.Name = "DelCustArea"
        myitem.ImageIndex = 3
        myitem.SubItems.Add("删除客户所属区域信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("DelCustArea").Group = ss
        '业务员管理！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！
        ss = New ListViewGroup("业务员／销售员管理方面的权限", "业务员／销售员管理方面的权限")
        Me.lstView.Groups.Add(ss)

        myitem = New ListViewItem("新增销售员")
        myitem.Name = "NewYeWu"
        myitem.ImageIndex = 2
        myitem.SubItems.Add("新增销售员／业务员 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewYeWu").Group = ss

        myitem = New ListViewItem("删除销售员")
        myitem.Name = "DelYeWu"
        myitem.ImageIndex = 3
        myitem.SubItems.Add("删除销售员／业务员 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("DelYeWu").Group = ss


        myitem = New ListViewItem("打印销售员信息")
        myitem.Name = "PrintYeWu"
        myitem.ImageIndex = 5
        myitem.SubItems.Add("打印销售员／业务员信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("PrintYeWu").Group = ss
        '报价单！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！
        ss = New ListViewGroup("报价单管理方面的权限", "报价单管理方面的权限")
        Me.lstView.Groups.Add(ss)

        myitem = New ListViewItem("新报价单")
        myitem.Name = "NewBj"
        myitem.ImageIndex = 2
        myitem.SubItems.Add("新报价单信息...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewBj").Group = ss

        myitem = New ListViewItem("删除报价单")
        myitem.Name = "DelBj"
        myitem.ImageIndex = 3
        myitem.SubItems.Add("删除报价单信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("DelBj").Group = ss


        myitem = New ListViewItem("修改报价单")
        myitem.Name = "EditBj"
        myitem.ImageIndex = 4
        myitem.SubItems.Add("修改报价单信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("EditBj").Group = ss

        myitem = New ListViewItem("打印报价单")
        myitem.Name = "PrintBj"
        myitem.ImageIndex = 5
        myitem.SubItems.Add("打印报价单信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("PrintBj").Group = ss

        '销售单！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！
        ss = New ListViewGroup("销售单管理方面的权限", "销售单管理方面的权限")
        Me.lstView.Groups.Add(ss)

        myitem = New ListViewItem("新销售单")
        myitem.Name = "NewOut"
        myitem.ImageIndex = 2
        myitem.SubItems.Add("新销售单信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewOut").Group = ss

        myitem = New ListViewItem("删除销售单")
        myitem.Name = "DelOut"
        myitem.ImageIndex = 3
        myitem.SubItems.Add("删除销售单信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("DelOut").Group = ss


        myitem = New ListViewItem("修改销售单")
        myitem.Name = "EditOut"
        myitem.ImageIndex = 4
        myitem.SubItems.Add("修改销售单信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("EditOut").Group = ss

        myitem = New ListViewItem("打印销售单")
        myitem.Name = "PrintOut"
        myitem.ImageIndex = 5
        myitem.SubItems.Add("打印销售单信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("PrintOut").Group = ss

        myitem = New ListViewItem("新增付款方式")
        myitem.Name = "NewFKFS"
        myitem.ImageIndex = 2
        myitem.SubItems.Add("新增付款方式信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewFKFS").Group = ss

        myitem = New ListViewItem("删除付款方式")
        myitem.Name = "DelFKFS"
        myitem.ImageIndex = 3
        myitem.SubItems.Add("删除付款方式信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("DelFKFS").Group = ss

        '电话记录！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！

        ss = New ListViewGroup("电话记录管理方面的权限", "电话记录管理方面的权限")
        Me.lstView.Groups.Add(ss)

        myitem = New ListViewItem("新电话记录单")
        myitem.Name = "NewTel"
        myitem.ImageIndex = 6
        myitem.SubItems.Add("新电话记录单信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewTel").Group = ss

        myitem = New ListViewItem("删除电话记录单")
        myitem.Name = "DelTel"
        myitem.ImageIndex = 3
        myitem.SubItems.Add("删除电话记录单信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("DelTel").Group = ss

        myitem = New ListViewItem("打印电话记录单")
        myitem.Name = "PrintTel"
        myitem.ImageIndex = 5
        myitem.SubItems.Add("打印电话记录单信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("PrintTel").Group = ss

        myitem = New ListViewItem("新增电话记录类型")
        myitem.Name = "NewTelLui"
        myitem.ImageIndex = 2
        myitem.SubItems.Add("新增电话记录类型信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewTelLui").Group = ss

        myitem = New ListViewItem("删除电话记录类型")
        myitem.Name = "DelTelLui"
        myitem.ImageIndex = 3
        myitem.SubItems.Add("删除电话记录类型信息 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("DelTelLui").Group = ss


        '系统日志！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！！
        ss = New ListViewGroup("系统日志管理方面的权限", "系统日志管理方面的权限")
        Me.lstView.Groups.Add(ss)

        myitem = New ListViewItem("操作日志查看")
        myitem.Name = "ReadLog"
        myitem.SubItems.Add("操作日志查看 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("ReadLog").Group = ss

        myitem = New ListViewItem("操作日志删除")
        myitem.Name = "DelLog"
        myitem.ImageIndex = 3
        myitem.SubItems.Add("操作日志删除 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("DelLog").Group = ss

        myitem = New ListViewItem("操作日志导出")
        myitem.Name = "ExportLog"
        myitem.ImageIndex = 7
        myitem.SubItems.Add("操作日志导出 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("ExportLog").Group = ss

        myitem = New ListViewItem("操作日志打印")
        myitem.Name = "PrintLog"
        myitem.ImageIndex = 5
        myitem.SubItems.Add("操作日志打印 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("PrintLog").Group = ss
        '系统相关设置
        ss = New ListViewGroup("其它设置方面的权限", "其它设置方面的权限")
        Me.lstView.Groups.Add(ss)

        myitem = New ListViewItem("本公司信息设置")
        myitem.Name = "MyLtdSet"
        myitem.ImageIndex = 8
        myitem.SubItems.Add("本公司信息设置，包括公司名称、电话、地址等 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("MyLtdSet").Group = ss

        myitem = New ListViewItem("新增本公司部门")
        myitem.Name = "NewBM"
        myitem.ImageIndex = 2
        myitem.SubItems.Add("新增本公司部门设置，包括部门名称、电话等 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewBM").Group = ss

        myitem = New ListViewItem("删除本公司部门")
        myitem.Name = "DelBM"
        myitem.ImageIndex = 3
        myitem.SubItems.Add("删除本公司部门 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("DelBM").Group = ss


        myitem = New ListViewItem("新增用户")
        myitem.Name = "NewUser"
        myitem.ImageIndex = 0
        myitem.SubItems.Add("新增系统操作用户 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NewUser").Group = ss

        myitem = New ListViewItem("删除用户")
        myitem.Name = "DelUser"
        myitem.ImageIndex = 3
        myitem.SubItems.Add("删除系统操作用户 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("DelUser").Group = ss

        myitem = New ListViewItem("编号自动生成设置")
        myitem.Name = "NoAuto"
        myitem.SubItems.Add("是否能修改编号自动生成的权限 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("NoAuto").Group = ss

        myitem = New ListViewItem("运行提醒小精灵")
        myitem.Name = "RunTsShow"
        myitem.SubItems.Add("是否能运行提醒小精灵 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("RunTsShow").Group = ss

        myitem = New ListViewItem("用户权限设置")
        myitem.Name = "QxSet"
        myitem.ImageIndex = 9
        myitem.SubItems.Add("是否能设置系统操作用户的权限 ...")
        Me.lstView.Items.Add(myitem)
        Me.lstView.Items.Item("QxSet").Group = ss

    End Sub

    ''' <summary>
    ''' Only switches grouped display on or off; the items, their order and their checked states are
    ''' unchanged.
    ''' </summary>
    Private Sub chkGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGroup.CheckedChanged
        Me.lstView.ShowGroups = Me.chkGroup.Checked
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Call mycls.MyHelp()
    End Sub

    ''' <summary>
    ''' Checks every item on screen only; nothing is stored until btnSave runs myWriteQx.
    ''' </summary>
    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        Dim i As Int32
        For i = 0 To Me.lstView.Items.Count - 1
            Me.lstView.Items.Item(i).Checked = True
        Next i
    End Sub

    ''' <summary>
    ''' Unchecks every item on screen; btnDefault relies on this to start from an empty set.
    ''' </summary>
    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        Dim i As Int32
        For i = 0 To Me.lstView.Items.Count - 1
            Me.lstView.Items.Item(i).Checked = False
        Next i
    End Sub

    ''' <summary>
    ''' Applies the "ordinary user" preset: it clears all boxes, then checks a fixed list of view,
    ''' print, create and edit items, and leaves every delete item and every system setting
    ''' unchecked.
    ''' </summary>
    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click
        Call btnNo_Click(sender, e)
        ' Each myQx SystemStr, once trimmed, must equal a Name set in mysetqx; an unmatched key
        ' makes Items.Item return Nothing, and setting Checked then throws.
        Me.lstView.Items.Item(myQx.ChanBaseMang.PrintChanBase.SystemStr.Trim).Checked = True
        Me.lstView.Items.Item(myQx.CustMang.NewInfCust.SystemStr.Trim).Checked = True
        Me.lstView.Items.Item(myQx.CustMang.NewLtdCust.SystemStr.Trim).Checked = True
        Me.lstView.Items.Item(myQx.CustMang.NewLtdCustLinkMan.SystemStr.Trim).Checked = True
        Me.lstView.Items.Item(myQx.CustMang.EditCust.SystemStr.Trim).Checked = True
        Me.lstView.Items.Item(myQx.CustMang.PrintCust.SystemStr.Trim).Checked = True
        Me.lstView.Items.Item(myQx.YeWuMang.PrintYeWu.SystemStr.Trim).Checked = True
        Me.lstView.Items.Item(myQx.Bjmang.NewBj.SystemStr.Trim).Checked = True
        Me.lstView.Items.Item(myQx.Bjmang.EditBj.SystemStr.Trim).Checked = True
        Me.lstView.Items.Item(myQx.Bjmang.PrintBj.SystemStr.Trim).Checked = True
        Me.lstView.Items.Item(myQx.TelMang.NewTel.SystemStr.Trim).Checked = True
        Me.lstView.Items.Item(myQx.TelMang.PrintTel.SystemStr.Trim).Checked = True
        Me.lstView.Items.Item(myQx.ElseMang.RunTsShow.SystemStr.Trim).Checked = True
        Me.lstView.Items.Item(myQx.OutMang.NewOut.SystemStr.Trim).Checked = True
        Me.lstView.Items.Item(myQx.OutMang.EditOut.SystemStr.Trim).Checked = True
        Me.lstView.Items.Item(myQx.OutMang.PrintOut.SystemStr.Trim).Checked = True
        ' The preset is only on screen, so the message asks the user to press Save to store it.
        MsgBox("［默认普通权限］只有操作本系统的一般权限，适用普通用户。" & vbCr & vbCr & "请点［保存］存档权限。", MsgBoxStyle.Information, "提示窗口")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The admin user is never written, even if this button is reached while admin is selected.
        If Me.cmbUser.SelectedValue.ToString.Trim = "admin" Then
            ' Re-running the selection handler re-reads the flags and re-applies the all-checked,
            ' read-only state and warning instead of saving.
            Call cmbUser_SelectedIndexChanged(sender, e)
            Exit Sub
        Else
            ' Any other user gets the flags currently checked on screen written through myWriteQx.
            Call Me.myWriteQx()
        End If
    End Sub

    Private Sub cmbUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUser.SelectedIndexChanged
        ' Reads the stored flags first, so a non-admin user sees exactly what is saved and admin's
        ' display is then overridden below.
        Call Me.myReadQx()
        If Me.cmbUser.SelectedValue.ToString.Trim = "admin" Then
            Me.lstView.Enabled = False
            ' For admin every box is checked on screen only; the list and every edit button are
            ' disabled, so this state cannot be saved.
            Call btnAll_Click(sender, e)
            Me.btnSave.Enabled = False
            Me.btnAll.Enabled = False
            Me.btnNo.Enabled = False
            Me.btnDefault.Enabled = False
            MsgBox("超级用户admin具有全部权限，不能修改......", MsgBoxStyle.Exclamation, "提示窗口")
        Else
            ' Re-enables everything because a previous admin selection may have disabled the list
            ' and the buttons.
            Me.lstView.Enabled = True
            Me.btnSave.Enabled = True
            Me.btnAll.Enabled = True
            Me.btnNo.Enabled = True
            Me.btnDefault.Enabled = True
        End If
    End Sub
End Class
