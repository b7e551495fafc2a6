<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mySet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mySet))
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnSave = New System.Windows.Forms.Button
        Me.nUpDown8 = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.nUpDown7 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.nUpDown6 = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.nUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.nUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.nUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.nUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.nUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnSave1 = New System.Windows.Forms.Button
        Me.btnClose1 = New System.Windows.Forms.Button
        Me.chkStart = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtSet9 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtSet8 = New System.Windows.Forms.TextBox
        Me.txtSet7 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.butSet3 = New System.Windows.Forms.Button
        Me.btnSave3 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtSet6 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtSet5 = New System.Windows.Forms.TextBox
        Me.txtSet4 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnSet2 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtSet3 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtSet2 = New System.Windows.Forms.TextBox
        Me.txtSet1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnSet1 = New System.Windows.Forms.Button
        Me.PrintDialog = New System.Windows.Forms.PrintDialog
        Me.TabPage1.SuspendLayout()
        CType(Me.nUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnSave)
        Me.TabPage1.Controls.Add(Me.nUpDown8)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.nUpDown7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.nUpDown6)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.nUpDown5)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.nUpDown4)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.nUpDown3)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.nUpDown2)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.nUpDown1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.btnClose)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(420, 299)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "编号自动生成长度设置"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(324, 224)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 17
        Me.btnSave.Text = "确定"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'nUpDown8
        '
        Me.nUpDown8.Location = New System.Drawing.Point(198, 261)
        Me.nUpDown8.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nUpDown8.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nUpDown8.Name = "nUpDown8"
        Me.nUpDown8.Size = New System.Drawing.Size(62, 21)
        Me.nUpDown8.TabIndex = 16
        Me.nUpDown8.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 263)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(185, 12)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "本公司部门编号自动生成的长度："
        '
        'nUpDown7
        '
        Me.nUpDown7.Location = New System.Drawing.Point(198, 226)
        Me.nUpDown7.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nUpDown7.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nUpDown7.Name = "nUpDown7"
        Me.nUpDown7.Size = New System.Drawing.Size(62, 21)
        Me.nUpDown7.TabIndex = 14
        Me.nUpDown7.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 228)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(161, 12)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "业务员编号自动生成的长度："
        '
        'nUpDown6
        '
        Me.nUpDown6.Location = New System.Drawing.Point(198, 191)
        Me.nUpDown6.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nUpDown6.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nUpDown6.Name = "nUpDown6"
        Me.nUpDown6.Size = New System.Drawing.Size(62, 21)
        Me.nUpDown6.TabIndex = 12
        Me.nUpDown6.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 193)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(149, 12)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "用户编号自动生成的长度："
        '
        'nUpDown5
        '
        Me.nUpDown5.Location = New System.Drawing.Point(198, 156)
        Me.nUpDown5.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nUpDown5.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nUpDown5.Name = "nUpDown5"
        Me.nUpDown5.Size = New System.Drawing.Size(62, 21)
        Me.nUpDown5.TabIndex = 10
        Me.nUpDown5.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(173, 12)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "产品类别编号自动生成的长度："
        '
        'nUpDown4
        '
        Me.nUpDown4.Location = New System.Drawing.Point(198, 121)
        Me.nUpDown4.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nUpDown4.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nUpDown4.Name = "nUpDown4"
        Me.nUpDown4.Size = New System.Drawing.Size(62, 21)
        Me.nUpDown4.TabIndex = 8
        Me.nUpDown4.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(149, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "产品编号自动生成的长度："
        '
        'nUpDown3
        '
        Me.nUpDown3.Location = New System.Drawing.Point(198, 86)
        Me.nUpDown3.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nUpDown3.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nUpDown3.Name = "nUpDown3"
        Me.nUpDown3.Size = New System.Drawing.Size(62, 21)
        Me.nUpDown3.TabIndex = 6
        Me.nUpDown3.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(185, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "公司联系人编号自动生成的长度："
        '
        'nUpDown2
        '
        Me.nUpDown2.Location = New System.Drawing.Point(198, 51)
        Me.nUpDown2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nUpDown2.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nUpDown2.Name = "nUpDown2"
        Me.nUpDown2.Size = New System.Drawing.Size(62, 21)
        Me.nUpDown2.TabIndex = 4
        Me.nUpDown2.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(173, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "个人客户编号自动生成的长度："
        '
        'nUpDown1
        '
        Me.nUpDown1.Location = New System.Drawing.Point(198, 16)
        Me.nUpDown1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nUpDown1.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nUpDown1.Name = "nUpDown1"
        Me.nUpDown1.Size = New System.Drawing.Size(62, 21)
        Me.nUpDown1.TabIndex = 2
        Me.nUpDown1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "公司客户编号自动生成的长度："
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(324, 258)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "关闭"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(428, 324)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnSave1)
        Me.TabPage2.Controls.Add(Me.btnClose1)
        Me.TabPage2.Controls.Add(Me.chkStart)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(420, 299)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "提醒跟踪设置"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnSave1
        '
        Me.btnSave1.Location = New System.Drawing.Point(324, 224)
        Me.btnSave1.Name = "btnSave1"
        Me.btnSave1.Size = New System.Drawing.Size(75, 23)
        Me.btnSave1.TabIndex = 19
        Me.btnSave1.Text = "确定"
        Me.btnSave1.UseVisualStyleBackColor = True
        '
        'btnClose1
        '
        Me.btnClose1.Location = New System.Drawing.Point(324, 258)
        Me.btnClose1.Name = "btnClose1"
        Me.btnClose1.Size = New System.Drawing.Size(75, 23)
        Me.btnClose1.TabIndex = 18
        Me.btnClose1.Text = "关闭"
        Me.btnClose1.UseVisualStyleBackColor = True
        '
        'chkStart
        '
        Me.chkStart.AutoSize = True
        Me.chkStart.Location = New System.Drawing.Point(25, 22)
        Me.chkStart.Name = "chkStart"
        Me.chkStart.Size = New System.Drawing.Size(324, 16)
        Me.chkStart.TabIndex = 0
        Me.chkStart.Text = "系统启动时自动加载提醒小精灵［对当前用户设置有效］"
        Me.chkStart.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.btnSave3)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(420, 299)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "打印设置"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtSet9)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtSet8)
        Me.GroupBox3.Controls.Add(Me.txtSet7)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.butSet3)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 203)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(333, 92)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "产品信息、客户信息、业务员信息、报价单、操作日志打印"
        '
        'txtSet9
        '
        Me.txtSet9.Location = New System.Drawing.Point(77, 64)
        Me.txtSet9.Name = "txtSet9"
        Me.txtSet9.ReadOnly = True
        Me.txtSet9.Size = New System.Drawing.Size(206, 21)
        Me.txtSet9.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(2, 69)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 12)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "RawKind："
        '
        'txtSet8
        '
        Me.txtSet8.Location = New System.Drawing.Point(77, 38)
        Me.txtSet8.Name = "txtSet8"
        Me.txtSet8.ReadOnly = True
        Me.txtSet8.Size = New System.Drawing.Size(206, 21)
        Me.txtSet8.TabIndex = 2
        '
        'txtSet7
        '
        Me.txtSet7.Location = New System.Drawing.Point(77, 13)
        Me.txtSet7.Name = "txtSet7"
        Me.txtSet7.ReadOnly = True
        Me.txtSet7.Size = New System.Drawing.Size(252, 21)
        Me.txtSet7.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(2, 43)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 12)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "推荐用A4纸："
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(2, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 12)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "使用打印机："
        '
        'butSet3
        '
        Me.butSet3.Image = CType(resources.GetObject("butSet3.Image"), System.Drawing.Image)
        Me.butSet3.Location = New System.Drawing.Point(298, 58)
        Me.butSet3.Name = "butSet3"
        Me.butSet3.Size = New System.Drawing.Size(25, 23)
        Me.butSet3.TabIndex = 1
        Me.butSet3.UseVisualStyleBackColor = True
        '
        'btnSave3
        '
        Me.btnSave3.Location = New System.Drawing.Point(347, 20)
        Me.btnSave3.Name = "btnSave3"
        Me.btnSave3.Size = New System.Drawing.Size(70, 23)
        Me.btnSave3.TabIndex = 3
        Me.btnSave3.Text = "保存"
        Me.btnSave3.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtSet6)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtSet5)
        Me.GroupBox2.Controls.Add(Me.txtSet4)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.btnSet2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(333, 95)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "电话记录单据打印参数"
        '
        'txtSet6
        '
        Me.txtSet6.Location = New System.Drawing.Point(77, 64)
        Me.txtSet6.Name = "txtSet6"
        Me.txtSet6.ReadOnly = True
        Me.txtSet6.Size = New System.Drawing.Size(206, 21)
        Me.txtSet6.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(2, 69)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 12)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "RawKind："
        '
        'txtSet5
        '
        Me.txtSet5.Location = New System.Drawing.Point(77, 38)
        Me.txtSet5.Name = "txtSet5"
        Me.txtSet5.ReadOnly = True
        Me.txtSet5.Size = New System.Drawing.Size(206, 21)
        Me.txtSet5.TabIndex = 2
        '
        'txtSet4
        '
        Me.txtSet4.Location = New System.Drawing.Point(77, 13)
        Me.txtSet4.Name = "txtSet4"
        Me.txtSet4.ReadOnly = True
        Me.txtSet4.Size = New System.Drawing.Size(252, 21)
        Me.txtSet4.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(2, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "纸张："
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(2, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 12)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "使用打印机："
        '
        'btnSet2
        '
        Me.btnSet2.Image = CType(resources.GetObject("btnSet2.Image"), System.Drawing.Image)
        Me.btnSet2.Location = New System.Drawing.Point(298, 58)
        Me.btnSet2.Name = "btnSet2"
        Me.btnSet2.Size = New System.Drawing.Size(25, 23)
        Me.btnSet2.TabIndex = 1
        Me.btnSet2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtSet3)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtSet2)
        Me.GroupBox1.Controls.Add(Me.txtSet1)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.btnSet1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(333, 93)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "出货、销售单据打印参数"
        '
        'txtSet3
        '
        Me.txtSet3.Location = New System.Drawing.Point(77, 66)
        Me.txtSet3.Name = "txtSet3"
        Me.txtSet3.ReadOnly = True
        Me.txtSet3.Size = New System.Drawing.Size(206, 21)
        Me.txtSet3.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(2, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "RawKind："
        '
        'txtSet2
        '
        Me.txtSet2.Location = New System.Drawing.Point(77, 41)
        Me.txtSet2.Name = "txtSet2"
        Me.txtSet2.ReadOnly = True
        Me.txtSet2.Size = New System.Drawing.Size(206, 21)
        Me.txtSet2.TabIndex = 2
        '
        'txtSet1
        '
        Me.txtSet1.Location = New System.Drawing.Point(77, 15)
        Me.txtSet1.Name = "txtSet1"
        Me.txtSet1.ReadOnly = True
        Me.txtSet1.Size = New System.Drawing.Size(252, 21)
        Me.txtSet1.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(2, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 12)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "纸张："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(2, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 12)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "使用打印机："
        '
        'btnSet1
        '
        Me.btnSet1.Image = CType(resources.GetObject("btnSet1.Image"), System.Drawing.Image)
        Me.btnSet1.Location = New System.Drawing.Point(298, 60)
        Me.btnSet1.Name = "btnSet1"
        Me.btnSet1.Size = New System.Drawing.Size(25, 23)
        Me.btnSet1.TabIndex = 1
        Me.btnSet1.UseVisualStyleBackColor = True
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'mySet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 324)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "mySet"
        Me.Text = "选项"
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.nUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents nUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents nUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents nUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents chkStart As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave1 As System.Windows.Forms.Button
    Friend WithEvents btnClose1 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSet1 As System.Windows.Forms.TextBox
    Friend WithEvents btnSet1 As System.Windows.Forms.Button
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSet2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSet3 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSet6 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSet5 As System.Windows.Forms.TextBox
    Friend WithEvents txtSet4 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnSet2 As System.Windows.Forms.Button
    Friend WithEvents btnSave3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSet9 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSet8 As System.Windows.Forms.TextBox
    Friend WithEvents txtSet7 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents butSet3 As System.Windows.Forms.Button
End Class
