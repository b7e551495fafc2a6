<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Individual
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmbBMof = New System.Windows.Forms.ComboBox
        Me.cmbOperationOf = New System.Windows.Forms.ComboBox
        Me.txtCustNo = New System.Windows.Forms.TextBox
        Me.txtLinkmanName = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtTel1 = New System.Windows.Forms.TextBox
        Me.txtTel2 = New System.Windows.Forms.TextBox
        Me.txtFax1 = New System.Windows.Forms.TextBox
        Me.txtFax2 = New System.Windows.Forms.TextBox
        Me.txtPostNo = New System.Windows.Forms.TextBox
        Me.txtMail = New System.Windows.Forms.TextBox
        Me.txtHomePage = New System.Windows.Forms.TextBox
        Me.cmbDomain = New System.Windows.Forms.ComboBox
        Me.cmbCustLui = New System.Windows.Forms.ComboBox
        Me.cmbCustWay = New System.Windows.Forms.ComboBox
        Me.cmbSource = New System.Windows.Forms.ComboBox
        Me.cmbState = New System.Windows.Forms.ComboBox
        Me.txtOpenBank = New System.Windows.Forms.TextBox
        Me.txtAccounts = New System.Windows.Forms.TextBox
        Me.txtRemark = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "所属部门："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(305, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "业务员："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "客户编号："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(305, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "客户姓名："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 78)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "地址："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "电话１："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(305, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "电话２："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 138)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "传真１："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(305, 138)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "传真２："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 168)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "邮政编码："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(305, 168)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 12)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "Email地址："
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 198)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 12)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "个人主页："
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(305, 198)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 12)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "所属区域："
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 228)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 12)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "客户类别："
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(305, 228)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 12)
        Me.Label15.TabIndex = 37
        Me.Label15.Text = "所属行业："
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 258)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 12)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "客户来源："
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(305, 258)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 12)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "客户状态："
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(12, 288)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 12)
        Me.Label18.TabIndex = 40
        Me.Label18.Text = "开户行："
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(305, 288)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 12)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "帐号："
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 318)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 12)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "备注："
        '
        'cmbBMof
        '
        Me.cmbBMof.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBMof.FormattingEnabled = True
        Me.cmbBMof.Location = New System.Drawing.Point(83, 15)
        Me.cmbBMof.Name = "cmbBMof"
        Me.cmbBMof.Size = New System.Drawing.Size(200, 20)
        Me.cmbBMof.TabIndex = 0
        '
        'cmbOperationOf
        '
        Me.cmbOperationOf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOperationOf.FormattingEnabled = True
        Me.cmbOperationOf.Location = New System.Drawing.Point(376, 15)
        Me.cmbOperationOf.Name = "cmbOperationOf"
        Me.cmbOperationOf.Size = New System.Drawing.Size(200, 20)
        Me.cmbOperationOf.TabIndex = 1
        '
        'txtCustNo
        '
        Me.txtCustNo.Location = New System.Drawing.Point(83, 45)
        Me.txtCustNo.MaxLength = 10
        Me.txtCustNo.Name = "txtCustNo"
        Me.txtCustNo.Size = New System.Drawing.Size(200, 21)
        Me.txtCustNo.TabIndex = 2
        '
        'txtLinkmanName
        '
        Me.txtLinkmanName.Location = New System.Drawing.Point(376, 45)
        Me.txtLinkmanName.MaxLength = 20
        Me.txtLinkmanName.Name = "txtLinkmanName"
        Me.txtLinkmanName.Size = New System.Drawing.Size(200, 21)
        Me.txtLinkmanName.TabIndex = 3
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(83, 75)
        Me.txtAddress.MaxLength = 30
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(493, 21)
        Me.txtAddress.TabIndex = 4
        '
        'txtTel1
        '
        Me.txtTel1.Location = New System.Drawing.Point(83, 105)
        Me.txtTel1.MaxLength = 20
        Me.txtTel1.Name = "txtTel1"
        Me.txtTel1.Size = New System.Drawing.Size(200, 21)
        Me.txtTel1.TabIndex = 5
        '
        'txtTel2
        '
        Me.txtTel2.Location = New System.Drawing.Point(376, 105)
        Me.txtTel2.MaxLength = 20
        Me.txtTel2.Name = "txtTel2"
        Me.txtTel2.Size = New System.Drawing.Size(200, 21)
        Me.txtTel2.TabIndex = 6
        '
        'txtFax1
        '
        Me.txtFax1.Location = New System.Drawing.Point(83, 135)
        Me.txtFax1.MaxLength = 20
        Me.txtFax1.Name = "txtFax1"
        Me.txtFax1.Size = New System.Drawing.Size(200, 21)
        Me.txtFax1.TabIndex = 7
        '
        'txtFax2
        '
        Me.txtFax2.Location = New System.Drawing.Point(376, 135)
        Me.txtFax2.MaxLength = 20
        Me.txtFax2.Name = "txtFax2"
        Me.txtFax2.Size = New System.Drawing.Size(200, 21)
        Me.txtFax2.TabIndex = 8
        '
        'txtPostNo
        '
        Me.txtPostNo.Location = New System.Drawing.Point(83, 165)
        Me.txtPostNo.MaxLength = 6
        Me.txtPostNo.Name = "txtPostNo"
        Me.txtPostNo.Size = New System.Drawing.Size(200, 21)
        Me.txtPostNo.TabIndex = 9
        '
        'txtMail
        '
        Me.txtMail.Location = New System.Drawing.Point(376, 165)
        Me.txtMail.MaxLength = 20
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(200, 21)
        Me.txtMail.TabIndex = 10
        '
        'txtHomePage
        '
        Me.txtHomePage.Location = New System.Drawing.Point(83, 195)
        Me.txtHomePage.MaxLength = 30
        Me.txtHomePage.Name = "txtHomePage"
        Me.txtHomePage.Size = New System.Drawing.Size(200, 21)
        Me.txtHomePage.TabIndex = 11
        '
        'cmbDomain
        '
        Me.cmbDomain.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDomain.FormattingEnabled = True
        Me.cmbDomain.Location = New System.Drawing.Point(376, 195)
        Me.cmbDomain.Name = "cmbDomain"
        Me.cmbDomain.Size = New System.Drawing.Size(200, 20)
        Me.cmbDomain.TabIndex = 12
        '
        'cmbCustLui
        '
        Me.cmbCustLui.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustLui.FormattingEnabled = True
        Me.cmbCustLui.Location = New System.Drawing.Point(83, 225)
        Me.cmbCustLui.Name = "cmbCustLui"
        Me.cmbCustLui.Size = New System.Drawing.Size(200, 20)
        Me.cmbCustLui.TabIndex = 13
        '
        'cmbCustWay
        '
        Me.cmbCustWay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustWay.FormattingEnabled = True
        Me.cmbCustWay.Location = New System.Drawing.Point(376, 225)
        Me.cmbCustWay.Name = "cmbCustWay"
        Me.cmbCustWay.Size = New System.Drawing.Size(200, 20)
        Me.cmbCustWay.TabIndex = 14
        '
        'cmbSource
        '
        Me.cmbSource.FormattingEnabled = True
        Me.cmbSource.Items.AddRange(New Object() {"广告宣传", "朋友介绍", "网络搜索", "电话开发", "展会", "老客户介绍"})
        Me.cmbSource.Location = New System.Drawing.Point(83, 255)
        Me.cmbSource.MaxLength = 10
        Me.cmbSource.Name = "cmbSource"
        Me.cmbSource.Size = New System.Drawing.Size(200, 20)
        Me.cmbSource.TabIndex = 15
        '
        'cmbState
        '
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.Items.AddRange(New Object() {"潜在客户", "意向客户", "正式客户", "长期客户", "流失客户"})
        Me.cmbState.Location = New System.Drawing.Point(376, 255)
        Me.cmbState.MaxLength = 10
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(200, 20)
        Me.cmbState.TabIndex = 16
        '
        'txtOpenBank
        '
        Me.txtOpenBank.Location = New System.Drawing.Point(83, 285)
        Me.txtOpenBank.MaxLength = 30
        Me.txtOpenBank.Name = "txtOpenBank"
        Me.txtOpenBank.Size = New System.Drawing.Size(200, 21)
        Me.txtOpenBank.TabIndex = 17
        '
        'txtAccounts
        '
        Me.txtAccounts.Location = New System.Drawing.Point(376, 285)
        Me.txtAccounts.MaxLength = 30
        Me.txtAccounts.Name = "txtAccounts"
        Me.txtAccounts.Size = New System.Drawing.Size(200, 21)
        Me.txtAccounts.TabIndex = 18
        '
        'txtRemark
        '
        Me.txtRemark.Location = New System.Drawing.Point(83, 315)
        Me.txtRemark.Multiline = True
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemark.Size = New System.Drawing.Size(493, 60)
        Me.txtRemark.TabIndex = 19
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(304, 390)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(86, 23)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "保存(&S)"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(397, 390)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(86, 23)
        Me.btnClose.TabIndex = 21
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(490, 390)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(86, 23)
        Me.btnHelp.TabIndex = 22
        Me.btnHelp.Text = "帮助(&H)"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 10000
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.ReshowDelay = 100
        Me.ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip.ToolTipTitle = "提示信息"
        '
        'Individual
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(588, 428)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtRemark)
        Me.Controls.Add(Me.txtAccounts)
        Me.Controls.Add(Me.txtOpenBank)
        Me.Controls.Add(Me.cmbState)
        Me.Controls.Add(Me.cmbSource)
        Me.Controls.Add(Me.cmbCustWay)
        Me.Controls.Add(Me.cmbCustLui)
        Me.Controls.Add(Me.cmbDomain)
        Me.Controls.Add(Me.txtHomePage)
        Me.Controls.Add(Me.txtMail)
        Me.Controls.Add(Me.txtPostNo)
        Me.Controls.Add(Me.txtFax2)
        Me.Controls.Add(Me.txtFax1)
        Me.Controls.Add(Me.txtTel2)
        Me.Controls.Add(Me.txtTel1)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.txtLinkmanName)
        Me.Controls.Add(Me.txtCustNo)
        Me.Controls.Add(Me.cmbOperationOf)
        Me.Controls.Add(Me.cmbBMof)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Individual"
        Me.Text = "新个人客户"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbBMof As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOperationOf As System.Windows.Forms.ComboBox
    Friend WithEvents txtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents txtLinkmanName As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtTel1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTel2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFax1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFax2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPostNo As System.Windows.Forms.TextBox
    Friend WithEvents txtMail As System.Windows.Forms.TextBox
    Friend WithEvents txtHomePage As System.Windows.Forms.TextBox
    Friend WithEvents cmbDomain As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCustLui As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCustWay As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSource As System.Windows.Forms.ComboBox
    Friend WithEvents cmbState As System.Windows.Forms.ComboBox
    Friend WithEvents txtOpenBank As System.Windows.Forms.TextBox
    Friend WithEvents txtAccounts As System.Windows.Forms.TextBox
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
