<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class linkman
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(linkman))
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
        Me.txtLtdNo = New System.Windows.Forms.MaskedTextBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.选择父客户ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.txtLinkmanNo = New System.Windows.Forms.MaskedTextBox
        Me.cmbZhiwu = New System.Windows.Forms.ComboBox
        Me.txtTel1 = New System.Windows.Forms.MaskedTextBox
        Me.txtFax1 = New System.Windows.Forms.MaskedTextBox
        Me.txtTel2 = New System.Windows.Forms.MaskedTextBox
        Me.txtFax2 = New System.Windows.Forms.MaskedTextBox
        Me.cmbBM = New System.Windows.Forms.ComboBox
        Me.txtLinkmanName = New System.Windows.Forms.TextBox
        Me.txtMobile = New System.Windows.Forms.MaskedTextBox
        Me.txtLtdName = New System.Windows.Forms.MaskedTextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtMail = New System.Windows.Forms.MaskedTextBox
        Me.dtpBirthday = New System.Windows.Forms.DateTimePicker
        Me.txtLike = New System.Windows.Forms.TextBox
        Me.chkBirthday = New System.Windows.Forms.CheckBox
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "联系人编号："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "传真１："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 198)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "手机："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(329, 161)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "传真２："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 235)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "E-Mail："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 309)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 12)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "爱好、备注："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(329, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "电话２："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 126)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "电话１："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 12)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "职务："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(329, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 12)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "部门："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(329, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "联系人："
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 273)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 12)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "生日："
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 12)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "父公司编号："
        '
        'txtLtdNo
        '
        Me.txtLtdNo.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtLtdNo.Location = New System.Drawing.Point(90, 11)
        Me.txtLtdNo.Mask = "CCCCCCCCCC"
        Me.txtLtdNo.Name = "txtLtdNo"
        Me.txtLtdNo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtLtdNo.Size = New System.Drawing.Size(212, 21)
        Me.txtLtdNo.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.选择父客户ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(131, 26)
        '
        '选择父客户ToolStripMenuItem
        '
        Me.选择父客户ToolStripMenuItem.Name = "选择父客户ToolStripMenuItem"
        Me.选择父客户ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.选择父客户ToolStripMenuItem.Text = "选择父客户"
        '
        'txtLinkmanNo
        '
        Me.txtLinkmanNo.Location = New System.Drawing.Point(90, 48)
        Me.txtLinkmanNo.Mask = "CCCCCCCCCC"
        Me.txtLinkmanNo.Name = "txtLinkmanNo"
        Me.txtLinkmanNo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtLinkmanNo.Size = New System.Drawing.Size(212, 21)
        Me.txtLinkmanNo.TabIndex = 2
        '
        'cmbZhiwu
        '
        Me.cmbZhiwu.FormattingEnabled = True
        Me.cmbZhiwu.Items.AddRange(New Object() {"经理", "科长", "干事", "职员"})
        Me.cmbZhiwu.Location = New System.Drawing.Point(90, 85)
        Me.cmbZhiwu.MaxLength = 10
        Me.cmbZhiwu.Name = "cmbZhiwu"
        Me.cmbZhiwu.Size = New System.Drawing.Size(212, 20)
        Me.cmbZhiwu.TabIndex = 4
        '
        'txtTel1
        '
        Me.txtTel1.Location = New System.Drawing.Point(90, 121)
        Me.txtTel1.Mask = "9000-###############"
        Me.txtTel1.Name = "txtTel1"
        Me.txtTel1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtTel1.Size = New System.Drawing.Size(212, 21)
        Me.txtTel1.TabIndex = 6
        '
        'txtFax1
        '
        Me.txtFax1.Location = New System.Drawing.Point(90, 158)
        Me.txtFax1.Mask = "9000-000000000000000"
        Me.txtFax1.Name = "txtFax1"
        Me.txtFax1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtFax1.Size = New System.Drawing.Size(212, 21)
        Me.txtFax1.TabIndex = 8
        '
        'txtTel2
        '
        Me.txtTel2.Location = New System.Drawing.Point(405, 121)
        Me.txtTel2.Mask = "9000-000000000000000"
        Me.txtTel2.Name = "txtTel2"
        Me.txtTel2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtTel2.Size = New System.Drawing.Size(212, 21)
        Me.txtTel2.TabIndex = 7
        '
        'txtFax2
        '
        Me.txtFax2.Location = New System.Drawing.Point(405, 158)
        Me.txtFax2.Mask = "9000-000000000000000"
        Me.txtFax2.Name = "txtFax2"
        Me.txtFax2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtFax2.Size = New System.Drawing.Size(212, 21)
        Me.txtFax2.TabIndex = 9
        '
        'cmbBM
        '
        Me.cmbBM.FormattingEnabled = True
        Me.cmbBM.Items.AddRange(New Object() {"采购部", "生产部", "财务部", "总经理办公室", "市场部", "保安部", "后勤部", "设计部"})
        Me.cmbBM.Location = New System.Drawing.Point(405, 85)
        Me.cmbBM.MaxLength = 10
        Me.cmbBM.Name = "cmbBM"
        Me.cmbBM.Size = New System.Drawing.Size(212, 20)
        Me.cmbBM.TabIndex = 5
        '
        'txtLinkmanName
        '
        Me.txtLinkmanName.Location = New System.Drawing.Point(405, 49)
        Me.txtLinkmanName.MaxLength = 10
        Me.txtLinkmanName.Name = "txtLinkmanName"
        Me.txtLinkmanName.Size = New System.Drawing.Size(212, 21)
        Me.txtLinkmanName.TabIndex = 3
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(90, 195)
        Me.txtMobile.Mask = "900000000000000000"
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtMobile.Size = New System.Drawing.Size(212, 21)
        Me.txtMobile.TabIndex = 10
        '
        'txtLtdName
        '
        Me.txtLtdName.Location = New System.Drawing.Point(405, 11)
        Me.txtLtdName.Mask = "CCCCCCCCCCCCCCCCCCCC"
        Me.txtLtdName.Name = "txtLtdName"
        Me.txtLtdName.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtLtdName.Size = New System.Drawing.Size(212, 21)
        Me.txtLtdName.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(329, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 12)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "父公司名称："
        '
        'txtMail
        '
        Me.txtMail.Location = New System.Drawing.Point(90, 232)
        Me.txtMail.Mask = "CCCCCCCCCCCCCCCCCCCC"
        Me.txtMail.Name = "txtMail"
        Me.txtMail.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtMail.Size = New System.Drawing.Size(405, 21)
        Me.txtMail.TabIndex = 11
        '
        'dtpBirthday
        '
        Me.dtpBirthday.Location = New System.Drawing.Point(90, 269)
        Me.dtpBirthday.Name = "dtpBirthday"
        Me.dtpBirthday.Size = New System.Drawing.Size(212, 21)
        Me.dtpBirthday.TabIndex = 12
        '
        'txtLike
        '
        Me.txtLike.Location = New System.Drawing.Point(90, 306)
        Me.txtLike.Multiline = True
        Me.txtLike.Name = "txtLike"
        Me.txtLike.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLike.Size = New System.Drawing.Size(405, 131)
        Me.txtLike.TabIndex = 14
        '
        'chkBirthday
        '
        Me.chkBirthday.AutoSize = True
        Me.chkBirthday.Location = New System.Drawing.Point(329, 272)
        Me.chkBirthday.Name = "chkBirthday"
        Me.chkBirthday.Size = New System.Drawing.Size(72, 16)
        Me.chkBirthday.TabIndex = 13
        Me.chkBirthday.Text = "生日提醒"
        Me.chkBirthday.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(531, 414)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(86, 23)
        Me.btnHelp.TabIndex = 27
        Me.btnHelp.Text = "帮助(&H)"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(531, 343)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(86, 23)
        Me.btnClose.TabIndex = 26
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(531, 304)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(86, 23)
        Me.btnSave.TabIndex = 25
        Me.btnSave.Text = "保存(&S)"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'ErrPro
        '
        Me.ErrPro.ContainerControl = Me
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
        'linkman
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(640, 449)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.chkBirthday)
        Me.Controls.Add(Me.txtLike)
        Me.Controls.Add(Me.dtpBirthday)
        Me.Controls.Add(Me.txtMail)
        Me.Controls.Add(Me.txtLtdName)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.txtLinkmanName)
        Me.Controls.Add(Me.cmbBM)
        Me.Controls.Add(Me.txtFax2)
        Me.Controls.Add(Me.txtTel2)
        Me.Controls.Add(Me.txtFax1)
        Me.Controls.Add(Me.txtTel1)
        Me.Controls.Add(Me.cmbZhiwu)
        Me.Controls.Add(Me.txtLinkmanNo)
        Me.Controls.Add(Me.txtLtdNo)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "linkman"
        Me.Text = "联系人"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txtLtdNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtLinkmanNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cmbZhiwu As System.Windows.Forms.ComboBox
    Friend WithEvents txtTel1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFax1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtTel2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFax2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cmbBM As System.Windows.Forms.ComboBox
    Friend WithEvents txtLinkmanName As System.Windows.Forms.TextBox
    Friend WithEvents txtMobile As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtLtdName As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtMail As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtpBirthday As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtLike As System.Windows.Forms.TextBox
    Friend WithEvents chkBirthday As System.Windows.Forms.CheckBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 选择父客户ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
