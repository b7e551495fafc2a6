<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class out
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(out))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.txtNO = New System.Windows.Forms.MaskedTextBox
        Me.cmbShouHuoRen = New System.Windows.Forms.ComboBox
        Me.cmbYeWu = New System.Windows.Forms.ComboBox
        Me.cmbBM = New System.Windows.Forms.ComboBox
        Me.cmbZhaiYao = New System.Windows.Forms.ComboBox
        Me.cmbFCFS = New System.Windows.Forms.ComboBox
        Me.txtJE = New System.Windows.Forms.TextBox
        Me.dtp1 = New System.Windows.Forms.DateTimePicker
        Me.cmbLui = New System.Windows.Forms.ComboBox
        Me.cntMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.选择SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.开单NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.增加新行EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.保存单据SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.删除选择的行DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.废除本单据FToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.上一张单据PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.下一张单据XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.指定到单据SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.打印PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.txtCustName = New System.Windows.Forms.TextBox
        Me.txtCustNO = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtgView = New System.Windows.Forms.DataGridView
        Me.编号 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.品名规格 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.单位 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.数量 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.单价 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.金额 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripSplitButton
        Me.删除当前行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.废除本单据ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripSplitButton
        Me.打印ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.打印预览ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.reportDoc = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Me.PrintDialog = New System.Windows.Forms.PrintDialog
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.cntMenu.SuspendLayout()
        CType(Me.dtgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.txtNO)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.cmbShouHuoRen)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.cmbYeWu)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.cmbBM)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.cmbZhaiYao)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.cmbFCFS)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.txtJE)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.dtp1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.cmbLui)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.txtCustName)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.txtCustNO)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label11)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label10)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label9)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label7)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label8)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label5)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label6)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label4)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label3)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.dtgView)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label2)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(715, 460)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(715, 485)
        Me.ToolStripContainer1.TabIndex = 0
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        '
        'txtNO
        '
        Me.txtNO.Location = New System.Drawing.Point(531, 8)
        Me.txtNO.Mask = "9999999999"
        Me.txtNO.Name = "txtNO"
        Me.txtNO.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtNO.Size = New System.Drawing.Size(159, 21)
        Me.txtNO.TabIndex = 12
        '
        'cmbShouHuoRen
        '
        Me.cmbShouHuoRen.FormattingEnabled = True
        Me.cmbShouHuoRen.Location = New System.Drawing.Point(538, 429)
        Me.cmbShouHuoRen.MaxLength = 10
        Me.cmbShouHuoRen.Name = "cmbShouHuoRen"
        Me.cmbShouHuoRen.Size = New System.Drawing.Size(152, 20)
        Me.cmbShouHuoRen.TabIndex = 11
        '
        'cmbYeWu
        '
        Me.cmbYeWu.FormattingEnabled = True
        Me.cmbYeWu.Location = New System.Drawing.Point(539, 398)
        Me.cmbYeWu.MaxLength = 10
        Me.cmbYeWu.Name = "cmbYeWu"
        Me.cmbYeWu.Size = New System.Drawing.Size(152, 20)
        Me.cmbYeWu.TabIndex = 10
        '
        'cmbBM
        '
        Me.cmbBM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBM.FormattingEnabled = True
        Me.cmbBM.Location = New System.Drawing.Point(539, 368)
        Me.cmbBM.MaxLength = 10
        Me.cmbBM.Name = "cmbBM"
        Me.cmbBM.Size = New System.Drawing.Size(152, 20)
        Me.cmbBM.TabIndex = 9
        '
        'cmbZhaiYao
        '
        Me.cmbZhaiYao.FormattingEnabled = True
        Me.cmbZhaiYao.Items.AddRange(New Object() {"销售出货"})
        Me.cmbZhaiYao.Location = New System.Drawing.Point(95, 429)
        Me.cmbZhaiYao.MaxLength = 20
        Me.cmbZhaiYao.Name = "cmbZhaiYao"
        Me.cmbZhaiYao.Size = New System.Drawing.Size(293, 20)
        Me.cmbZhaiYao.TabIndex = 8
        '
        'cmbFCFS
        '
        Me.cmbFCFS.FormattingEnabled = True
        Me.cmbFCFS.Location = New System.Drawing.Point(95, 398)
        Me.cmbFCFS.MaxLength = 20
        Me.cmbFCFS.Name = "cmbFCFS"
        Me.cmbFCFS.Size = New System.Drawing.Size(293, 20)
        Me.cmbFCFS.TabIndex = 7
        '
        'txtJE
        '
        Me.txtJE.Location = New System.Drawing.Point(95, 367)
        Me.txtJE.Name = "txtJE"
        Me.txtJE.ReadOnly = True
        Me.txtJE.Size = New System.Drawing.Size(182, 21)
        Me.txtJE.TabIndex = 6
        '
        'dtp1
        '
        Me.dtp1.Location = New System.Drawing.Point(531, 40)
        Me.dtp1.Name = "dtp1"
        Me.dtp1.Size = New System.Drawing.Size(160, 21)
        Me.dtp1.TabIndex = 4
        '
        'cmbLui
        '
        Me.cmbLui.ContextMenuStrip = Me.cntMenu
        Me.cmbLui.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLui.FormattingEnabled = True
        Me.cmbLui.Items.AddRange(New Object() {"公司客户", "个人客户"})
        Me.cmbLui.Location = New System.Drawing.Point(95, 11)
        Me.cmbLui.MaxLength = 10
        Me.cmbLui.Name = "cmbLui"
        Me.cmbLui.Size = New System.Drawing.Size(182, 20)
        Me.cmbLui.TabIndex = 0
        '
        'cntMenu
        '
        Me.cntMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.选择SToolStripMenuItem, Me.ToolStripSeparator4, Me.开单NToolStripMenuItem, Me.增加新行EToolStripMenuItem, Me.保存单据SToolStripMenuItem, Me.ToolStripSeparator5, Me.删除选择的行DToolStripMenuItem, Me.废除本单据FToolStripMenuItem, Me.ToolStripSeparator6, Me.上一张单据PToolStripMenuItem, Me.下一张单据XToolStripMenuItem, Me.指定到单据SToolStripMenuItem, Me.ToolStripSeparator7, Me.打印PToolStripMenuItem})
        Me.cntMenu.Name = "cntMenu"
        Me.cntMenu.Size = New System.Drawing.Size(179, 248)
        '
        '选择SToolStripMenuItem
        '
        Me.选择SToolStripMenuItem.Image = CType(resources.GetObject("选择SToolStripMenuItem.Image"), System.Drawing.Image)
        Me.选择SToolStripMenuItem.Name = "选择SToolStripMenuItem"
        Me.选择SToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.选择SToolStripMenuItem.Text = "选择更多信息...(&S)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(175, 6)
        '
        '开单NToolStripMenuItem
        '
        Me.开单NToolStripMenuItem.Image = CType(resources.GetObject("开单NToolStripMenuItem.Image"), System.Drawing.Image)
        Me.开单NToolStripMenuItem.Name = "开单NToolStripMenuItem"
        Me.开单NToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.开单NToolStripMenuItem.Text = "开单(&N)"
        '
        '增加新行EToolStripMenuItem
        '
        Me.增加新行EToolStripMenuItem.Name = "增加新行EToolStripMenuItem"
        Me.增加新行EToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.增加新行EToolStripMenuItem.Text = "增加新行...(E)"
        '
        '保存单据SToolStripMenuItem
        '
        Me.保存单据SToolStripMenuItem.Image = CType(resources.GetObject("保存单据SToolStripMenuItem.Image"), System.Drawing.Image)
        Me.保存单据SToolStripMenuItem.Name = "保存单据SToolStripMenuItem"
        Me.保存单据SToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.保存单据SToolStripMenuItem.Text = "保存单据(&A)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(175, 6)
        '
        '删除选择的行DToolStripMenuItem
        '
        Me.删除选择的行DToolStripMenuItem.Image = CType(resources.GetObject("删除选择的行DToolStripMenuItem.Image"), System.Drawing.Image)
        Me.删除选择的行DToolStripMenuItem.Name = "删除选择的行DToolStripMenuItem"
        Me.删除选择的行DToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.删除选择的行DToolStripMenuItem.Text = "删除选择的行(&D)"
        '
        '废除本单据FToolStripMenuItem
        '
        Me.废除本单据FToolStripMenuItem.Name = "废除本单据FToolStripMenuItem"
        Me.废除本单据FToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.废除本单据FToolStripMenuItem.Text = "废除本单据(&F)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(175, 6)
        '
        '上一张单据PToolStripMenuItem
        '
        Me.上一张单据PToolStripMenuItem.Image = CType(resources.GetObject("上一张单据PToolStripMenuItem.Image"), System.Drawing.Image)
        Me.上一张单据PToolStripMenuItem.Name = "上一张单据PToolStripMenuItem"
        Me.上一张单据PToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.上一张单据PToolStripMenuItem.Text = "上一张单据(&L)"
        '
        '下一张单据XToolStripMenuItem
        '
        Me.下一张单据XToolStripMenuItem.Image = CType(resources.GetObject("下一张单据XToolStripMenuItem.Image"), System.Drawing.Image)
        Me.下一张单据XToolStripMenuItem.Name = "下一张单据XToolStripMenuItem"
        Me.下一张单据XToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.下一张单据XToolStripMenuItem.Text = "下一张单据(&X)"
        '
        '指定到单据SToolStripMenuItem
        '
        Me.指定到单据SToolStripMenuItem.Image = CType(resources.GetObject("指定到单据SToolStripMenuItem.Image"), System.Drawing.Image)
        Me.指定到单据SToolStripMenuItem.Name = "指定到单据SToolStripMenuItem"
        Me.指定到单据SToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.指定到单据SToolStripMenuItem.Text = "指定到单据...(O)"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(175, 6)
        '
        '打印PToolStripMenuItem
        '
        Me.打印PToolStripMenuItem.Image = CType(resources.GetObject("打印PToolStripMenuItem.Image"), System.Drawing.Image)
        Me.打印PToolStripMenuItem.Name = "打印PToolStripMenuItem"
        Me.打印PToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.打印PToolStripMenuItem.Text = "打印(&P)"
        '
        'txtCustName
        '
        Me.txtCustName.ContextMenuStrip = Me.cntMenu
        Me.txtCustName.Location = New System.Drawing.Point(95, 71)
        Me.txtCustName.MaxLength = 20
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Size = New System.Drawing.Size(182, 21)
        Me.txtCustName.TabIndex = 2
        '
        'txtCustNO
        '
        Me.txtCustNO.ContextMenuStrip = Me.cntMenu
        Me.txtCustNO.Location = New System.Drawing.Point(95, 41)
        Me.txtCustNO.MaxLength = 10
        Me.txtCustNO.Name = "txtCustNO"
        Me.txtCustNO.Size = New System.Drawing.Size(182, 21)
        Me.txtCustNO.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "客户类型："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "客户名称："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(479, 433)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "收货人："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(478, 402)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "发货人："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(466, 373)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "发货单位："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 401)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "付款方式："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 373)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 12)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "本单总金额："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 432)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "出货性质："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(478, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "日期："
        '
        'dtgView
        '
        Me.dtgView.AllowUserToAddRows = False
        Me.dtgView.AllowUserToDeleteRows = False
        Me.dtgView.BackgroundColor = System.Drawing.Color.White
        Me.dtgView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dtgView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.编号, Me.品名规格, Me.单位, Me.数量, Me.单价, Me.金额})
        Me.dtgView.ContextMenuStrip = Me.cntMenu
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgView.DefaultCellStyle = DataGridViewCellStyle5
        Me.dtgView.Location = New System.Drawing.Point(12, 105)
        Me.dtgView.Name = "dtgView"
        Me.dtgView.RowHeadersWidth = 25
        Me.dtgView.RowTemplate.Height = 23
        Me.dtgView.Size = New System.Drawing.Size(691, 250)
        Me.dtgView.TabIndex = 5
        '
        '编号
        '
        Me.编号.DataPropertyName = "编号"
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.编号.DefaultCellStyle = DataGridViewCellStyle1
        Me.编号.HeaderText = "编号"
        Me.编号.Name = "编号"
        Me.编号.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.编号.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        '品名规格
        '
        Me.品名规格.DataPropertyName = "品名规格"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.品名规格.DefaultCellStyle = DataGridViewCellStyle2
        Me.品名规格.HeaderText = "品名规格"
        Me.品名规格.Name = "品名规格"
        Me.品名规格.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.品名规格.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.品名规格.Width = 185
        '
        '单位
        '
        Me.单位.DataPropertyName = "单位"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.单位.DefaultCellStyle = DataGridViewCellStyle3
        Me.单位.HeaderText = "单位"
        Me.单位.Name = "单位"
        Me.单位.ReadOnly = True
        Me.单位.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.单位.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.单位.Width = 60
        '
        '数量
        '
        Me.数量.DataPropertyName = "数量"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0.00"
        Me.数量.DefaultCellStyle = DataGridViewCellStyle4
        Me.数量.HeaderText = "数量"
        Me.数量.Name = "数量"
        Me.数量.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.数量.Width = 90
        '
        '单价
        '
        Me.单价.DataPropertyName = "单价"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle6.Format = "C2"
        DataGridViewCellStyle6.NullValue = "0.00"
        Me.单价.DefaultCellStyle = DataGridViewCellStyle6
        Me.单价.HeaderText = "单价"
        Me.单价.Name = "单价"
        Me.单价.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        '金额
        '
        Me.金额.DataPropertyName = "金额"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle7.Format = "C2"
        DataGridViewCellStyle7.NullValue = "0.00"
        Me.金额.DefaultCellStyle = DataGridViewCellStyle7
        Me.金额.HeaderText = "金额"
        Me.金额.Name = "金额"
        Me.金额.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.金额.Width = 130
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(478, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "单号No."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "客户编号："
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton11, Me.ToolStripButton3, Me.ToolStripSeparator1, Me.ToolStripButton4, Me.ToolStripSeparator2, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripSeparator3, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripButton10})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(629, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton1.Text = "开单"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton2.Text = "添加"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton11.Text = "选择"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.删除当前行ToolStripMenuItem, Me.废除本单据ToolStripMenuItem})
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(61, 22)
        Me.ToolStripButton3.Text = "删除"
        '
        '删除当前行ToolStripMenuItem
        '
        Me.删除当前行ToolStripMenuItem.Image = CType(resources.GetObject("删除当前行ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.删除当前行ToolStripMenuItem.Name = "删除当前行ToolStripMenuItem"
        Me.删除当前行ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.删除当前行ToolStripMenuItem.Text = "删除当前行"
        '
        '废除本单据ToolStripMenuItem
        '
        Me.废除本单据ToolStripMenuItem.Image = CType(resources.GetObject("废除本单据ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.废除本单据ToolStripMenuItem.Name = "废除本单据ToolStripMenuItem"
        Me.废除本单据ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.废除本单据ToolStripMenuItem.Text = "废除本单据"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton4.Text = "保存"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(61, 22)
        Me.ToolStripButton5.Text = "上一单"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(61, 22)
        Me.ToolStripButton6.Text = "下一单"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(61, 22)
        Me.ToolStripButton7.Text = "指定到"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.打印ToolStripMenuItem, Me.打印预览ToolStripMenuItem})
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(61, 22)
        Me.ToolStripButton8.Text = "打印"
        '
        '打印ToolStripMenuItem
        '
        Me.打印ToolStripMenuItem.Image = CType(resources.GetObject("打印ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.打印ToolStripMenuItem.Name = "打印ToolStripMenuItem"
        Me.打印ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.打印ToolStripMenuItem.Text = "打印"
        '
        '打印预览ToolStripMenuItem
        '
        Me.打印预览ToolStripMenuItem.Image = CType(resources.GetObject("打印预览ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.打印预览ToolStripMenuItem.Name = "打印预览ToolStripMenuItem"
        Me.打印预览ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.打印预览ToolStripMenuItem.Text = "打印预览"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton9.Text = "帮助"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton10.Text = "关闭"
        '
        'ErrPro
        '
        Me.ErrPro.ContainerControl = Me
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'out
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(715, 485)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "out"
        Me.Text = "出货单据"
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.PerformLayout()
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.cntMenu.ResumeLayout(False)
        CType(Me.dtgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents 删除当前行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 废除本单据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents 打印ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents 打印预览ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dtgView As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbLui As System.Windows.Forms.ComboBox
    Friend WithEvents txtCustName As System.Windows.Forms.TextBox
    Friend WithEvents txtCustNO As System.Windows.Forms.TextBox
    Friend WithEvents cmbYeWu As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBM As System.Windows.Forms.ComboBox
    Friend WithEvents cmbZhaiYao As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFCFS As System.Windows.Forms.ComboBox
    Friend WithEvents txtJE As System.Windows.Forms.TextBox
    Friend WithEvents cmbShouHuoRen As System.Windows.Forms.ComboBox
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents cntMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 选择SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 编号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 品名规格 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 单位 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 单价 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 金额 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 开单NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 增加新行EToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存单据SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 删除选择的行DToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 废除本单据FToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 上一张单据PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 下一张单据XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 指定到单据SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 打印PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtNO As System.Windows.Forms.MaskedTextBox
    Friend WithEvents reportDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
End Class
