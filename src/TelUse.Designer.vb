<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TelUse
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TelUse))
        Me.cmbLinkMan = New System.Windows.Forms.ComboBox
        Me.cmbBM = New System.Windows.Forms.ComboBox
        Me.cmbywName = New System.Windows.Forms.ComboBox
        Me.chkNext = New System.Windows.Forms.CheckBox
        Me.dtp2 = New System.Windows.Forms.DateTimePicker
        Me.cmbNextStr = New System.Windows.Forms.ComboBox
        Me.rihNote = New System.Windows.Forms.RichTextBox
        Me.dtp1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbTelLui = New System.Windows.Forms.ComboBox
        Me.cntMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.电话回访类型设置TToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.选择客户CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabCust = New System.Windows.Forms.TabControl
        Me.Page1 = New System.Windows.Forms.TabPage
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtlinkmanBM = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtltdno = New System.Windows.Forms.TextBox
        Me.txtltdName = New System.Windows.Forms.TextBox
        Me.Page2 = New System.Windows.Forms.TabPage
        Me.txtinfName = New System.Windows.Forms.TextBox
        Me.txtinfNo = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ss = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.hh = New System.Windows.Forms.NumericUpDown
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnPrintView = New System.Windows.Forms.Button
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.mskNo = New System.Windows.Forms.MaskedTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.reportDoc = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Me.btnPrint = New System.Windows.Forms.Button
        Me.cntMenu.SuspendLayout()
        Me.TabCust.SuspendLayout()
        Me.Page1.SuspendLayout()
        Me.Page2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ss, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbLinkMan
        '
        Me.cmbLinkMan.FormattingEnabled = True
        Me.cmbLinkMan.Location = New System.Drawing.Point(382, 10)
        Me.cmbLinkMan.MaxLength = 10
        Me.cmbLinkMan.Name = "cmbLinkMan"
        Me.cmbLinkMan.Size = New System.Drawing.Size(126, 20)
        Me.cmbLinkMan.TabIndex = 2
        '
        'cmbBM
        '
        Me.cmbBM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBM.FormattingEnabled = True
        Me.cmbBM.Location = New System.Drawing.Point(78, 231)
        Me.cmbBM.MaxLength = 10
        Me.cmbBM.Name = "cmbBM"
        Me.cmbBM.Size = New System.Drawing.Size(180, 20)
        Me.cmbBM.TabIndex = 3
        '
        'cmbywName
        '
        Me.cmbywName.FormattingEnabled = True
        Me.cmbywName.Location = New System.Drawing.Point(404, 230)
        Me.cmbywName.MaxLength = 10
        Me.cmbywName.Name = "cmbywName"
        Me.cmbywName.Size = New System.Drawing.Size(196, 20)
        Me.cmbywName.TabIndex = 4
        '
        'chkNext
        '
        Me.chkNext.AutoSize = True
        Me.chkNext.Location = New System.Drawing.Point(29, 282)
        Me.chkNext.Name = "chkNext"
        Me.chkNext.Size = New System.Drawing.Size(96, 16)
        Me.chkNext.TabIndex = 5
        Me.chkNext.Text = "下次跟进提醒"
        Me.chkNext.UseVisualStyleBackColor = True
        '
        'dtp2
        '
        Me.dtp2.Location = New System.Drawing.Point(219, 17)
        Me.dtp2.Name = "dtp2"
        Me.dtp2.Size = New System.Drawing.Size(115, 21)
        Me.dtp2.TabIndex = 0
        '
        'cmbNextStr
        '
        Me.cmbNextStr.FormattingEnabled = True
        Me.cmbNextStr.Location = New System.Drawing.Point(109, 311)
        Me.cmbNextStr.MaxLength = 20
        Me.cmbNextStr.Name = "cmbNextStr"
        Me.cmbNextStr.Size = New System.Drawing.Size(355, 20)
        Me.cmbNextStr.TabIndex = 7
        '
        'rihNote
        '
        Me.rihNote.Location = New System.Drawing.Point(17, 356)
        Me.rihNote.Name = "rihNote"
        Me.rihNote.Size = New System.Drawing.Size(454, 202)
        Me.rihNote.TabIndex = 8
        Me.rihNote.Text = "在此输入你的电话内容"
        '
        'dtp1
        '
        Me.dtp1.Location = New System.Drawing.Point(78, 58)
        Me.dtp1.Name = "dtp1"
        Me.dtp1.Size = New System.Drawing.Size(151, 21)
        Me.dtp1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "电话时间："
        '
        'cmbTelLui
        '
        Me.cmbTelLui.ContextMenuStrip = Me.cntMenu
        Me.cmbTelLui.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTelLui.FormattingEnabled = True
        Me.cmbTelLui.Location = New System.Drawing.Point(387, 16)
        Me.cmbTelLui.MaxLength = 15
        Me.cmbTelLui.Name = "cmbTelLui"
        Me.cmbTelLui.Size = New System.Drawing.Size(206, 20)
        Me.cmbTelLui.TabIndex = 1
        '
        'cntMenu
        '
        Me.cntMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.电话回访类型设置TToolStripMenuItem, Me.ToolStripSeparator1, Me.选择客户CToolStripMenuItem})
        Me.cntMenu.Name = "cntMenu"
        Me.cntMenu.Size = New System.Drawing.Size(203, 54)
        '
        '电话回访类型设置TToolStripMenuItem
        '
        Me.电话回访类型设置TToolStripMenuItem.Image = CType(resources.GetObject("电话回访类型设置TToolStripMenuItem.Image"), System.Drawing.Image)
        Me.电话回访类型设置TToolStripMenuItem.Name = "电话回访类型设置TToolStripMenuItem"
        Me.电话回访类型设置TToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.电话回访类型设置TToolStripMenuItem.Text = "电话回访类型设置...(&T)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(199, 6)
        '
        '选择客户CToolStripMenuItem
        '
        Me.选择客户CToolStripMenuItem.Name = "选择客户CToolStripMenuItem"
        Me.选择客户CToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.选择客户CToolStripMenuItem.Text = "选择客户...(&C)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(321, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "电话类型："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(134, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 12)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "推荐提醒时间："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 316)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "提醒关键词："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 235)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 12)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "回访人部门："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(321, 235)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "回访人："
        '
        'TabCust
        '
        Me.TabCust.ContextMenuStrip = Me.cntMenu
        Me.TabCust.Controls.Add(Me.Page1)
        Me.TabCust.Controls.Add(Me.Page2)
        Me.TabCust.Location = New System.Drawing.Point(61, 14)
        Me.TabCust.Name = "TabCust"
        Me.TabCust.SelectedIndex = 0
        Me.TabCust.Size = New System.Drawing.Size(532, 100)
        Me.TabCust.TabIndex = 2
        '
        'Page1
        '
        Me.Page1.Controls.Add(Me.Label14)
        Me.Page1.Controls.Add(Me.txtlinkmanBM)
        Me.Page1.Controls.Add(Me.Label12)
        Me.Page1.Controls.Add(Me.Label10)
        Me.Page1.Controls.Add(Me.cmbLinkMan)
        Me.Page1.Controls.Add(Me.Label11)
        Me.Page1.Controls.Add(Me.txtltdno)
        Me.Page1.Controls.Add(Me.txtltdName)
        Me.Page1.Location = New System.Drawing.Point(4, 21)
        Me.Page1.Name = "Page1"
        Me.Page1.Padding = New System.Windows.Forms.Padding(3)
        Me.Page1.Size = New System.Drawing.Size(524, 75)
        Me.Page1.TabIndex = 0
        Me.Page1.Text = "公司类型的客户"
        Me.Page1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(304, 47)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 12)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "联系人部门："
        '
        'txtlinkmanBM
        '
        Me.txtlinkmanBM.Location = New System.Drawing.Point(382, 42)
        Me.txtlinkmanBM.MaxLength = 10
        Me.txtlinkmanBM.Name = "txtlinkmanBM"
        Me.txtlinkmanBM.Size = New System.Drawing.Size(126, 21)
        Me.txtlinkmanBM.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(304, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 12)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "联系人："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "客户编号："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(17, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "客户名称："
        '
        'txtltdno
        '
        Me.txtltdno.Location = New System.Drawing.Point(88, 12)
        Me.txtltdno.MaxLength = 10
        Me.txtltdno.Name = "txtltdno"
        Me.txtltdno.Size = New System.Drawing.Size(167, 21)
        Me.txtltdno.TabIndex = 0
        '
        'txtltdName
        '
        Me.txtltdName.Location = New System.Drawing.Point(88, 42)
        Me.txtltdName.MaxLength = 20
        Me.txtltdName.Name = "txtltdName"
        Me.txtltdName.Size = New System.Drawing.Size(167, 21)
        Me.txtltdName.TabIndex = 1
        '
        'Page2
        '
        Me.Page2.Controls.Add(Me.txtinfName)
        Me.Page2.Controls.Add(Me.txtinfNo)
        Me.Page2.Controls.Add(Me.Label9)
        Me.Page2.Controls.Add(Me.Label3)
        Me.Page2.Location = New System.Drawing.Point(4, 21)
        Me.Page2.Name = "Page2"
        Me.Page2.Padding = New System.Windows.Forms.Padding(3)
        Me.Page2.Size = New System.Drawing.Size(524, 75)
        Me.Page2.TabIndex = 1
        Me.Page2.Text = "个人类型的客户"
        Me.Page2.UseVisualStyleBackColor = True
        '
        'txtinfName
        '
        Me.txtinfName.Location = New System.Drawing.Point(322, 28)
        Me.txtinfName.MaxLength = 20
        Me.txtinfName.Name = "txtinfName"
        Me.txtinfName.Size = New System.Drawing.Size(176, 21)
        Me.txtinfName.TabIndex = 19
        '
        'txtinfNo
        '
        Me.txtinfNo.Location = New System.Drawing.Point(79, 27)
        Me.txtinfNo.MaxLength = 10
        Me.txtinfNo.Name = "txtinfNo"
        Me.txtinfNo.Size = New System.Drawing.Size(115, 21)
        Me.txtinfNo.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 12)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "客户编号："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(241, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "客户名称："
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "客户："
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(7, 214)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(601, 45)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.ss)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.hh)
        Me.GroupBox2.Controls.Add(Me.dtp2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 262)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(479, 81)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(445, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(17, 12)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "分"
        '
        'ss
        '
        Me.ss.Location = New System.Drawing.Point(402, 17)
        Me.ss.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.ss.Name = "ss"
        Me.ss.Size = New System.Drawing.Size(42, 21)
        Me.ss.TabIndex = 28
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(382, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "时"
        '
        'hh
        '
        Me.hh.Location = New System.Drawing.Point(339, 17)
        Me.hh.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.hh.Name = "hh"
        Me.hh.Size = New System.Drawing.Size(42, 21)
        Me.hh.TabIndex = 17
        Me.hh.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.cmbTelLui)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 42)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(601, 45)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(8, 346)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(478, 219)
        Me.GroupBox4.TabIndex = 25
        Me.GroupBox4.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.TabCust)
        Me.GroupBox5.Location = New System.Drawing.Point(7, 91)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(601, 120)
        Me.GroupBox5.TabIndex = 25
        Me.GroupBox5.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(513, 272)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(92, 23)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "保存(&S)"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(513, 385)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(92, 23)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(513, 534)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(92, 23)
        Me.btnHelp.TabIndex = 12
        Me.btnHelp.Text = "帮助(&H)"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnPrintView
        '
        Me.btnPrintView.Location = New System.Drawing.Point(513, 309)
        Me.btnPrintView.Name = "btnPrintView"
        Me.btnPrintView.Size = New System.Drawing.Size(92, 23)
        Me.btnPrintView.TabIndex = 10
        Me.btnPrintView.Text = "打印预览(&P)"
        Me.btnPrintView.UseVisualStyleBackColor = True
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
        'mskNo
        '
        Me.mskNo.Location = New System.Drawing.Point(454, 15)
        Me.mskNo.Mask = "0000000000"
        Me.mskNo.Name = "mskNo"
        Me.mskNo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskNo.Size = New System.Drawing.Size(146, 21)
        Me.mskNo.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(335, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(113, 12)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "序列号(自动生成)："
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(513, 346)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(92, 23)
        Me.btnPrint.TabIndex = 27
        Me.btnPrint.Text = "打印(&P)"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'TelUse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(617, 569)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.mskNo)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnPrintView)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.cmbBM)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtp1)
        Me.Controls.Add(Me.rihNote)
        Me.Controls.Add(Me.cmbNextStr)
        Me.Controls.Add(Me.cmbywName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkNext)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "TelUse"
        Me.Text = "电话回访记录"
        Me.cntMenu.ResumeLayout(False)
        Me.TabCust.ResumeLayout(False)
        Me.Page1.ResumeLayout(False)
        Me.Page1.PerformLayout()
        Me.Page2.ResumeLayout(False)
        Me.Page2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ss, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbLinkMan As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBM As System.Windows.Forms.ComboBox
    Friend WithEvents cmbywName As System.Windows.Forms.ComboBox
    Friend WithEvents chkNext As System.Windows.Forms.CheckBox
    Friend WithEvents dtp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbNextStr As System.Windows.Forms.ComboBox
    Friend WithEvents rihNote As System.Windows.Forms.RichTextBox
    Friend WithEvents dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbTelLui As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabCust As System.Windows.Forms.TabControl
    Friend WithEvents Page1 As System.Windows.Forms.TabPage
    Friend WithEvents Page2 As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtltdno As System.Windows.Forms.TextBox
    Friend WithEvents txtltdName As System.Windows.Forms.TextBox
    Friend WithEvents txtinfName As System.Windows.Forms.TextBox
    Friend WithEvents txtinfNo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtlinkmanBM As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnPrintView As System.Windows.Forms.Button
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents cntMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 电话回访类型设置TToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 选择客户CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mskNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents hh As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ss As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents reportDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents btnPrint As System.Windows.Forms.Button
End Class
