<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserSet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserSet))
        Me.txtNo = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.TxtUserID1 = New System.Windows.Forms.TextBox
        Me.txtUserID2 = New System.Windows.Forms.TextBox
        Me.cmbBm = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnQX = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dtgView = New System.Windows.Forms.DataGridView
        Me.cntMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.刷新RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.权限设置QToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.删除DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.全选AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.dtgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntMenu.SuspendLayout()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtNo
        '
        Me.txtNo.Location = New System.Drawing.Point(76, 16)
        Me.txtNo.MaxLength = 10
        Me.txtNo.Name = "txtNo"
        Me.txtNo.Size = New System.Drawing.Size(144, 21)
        Me.txtNo.TabIndex = 0
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(309, 16)
        Me.txtName.MaxLength = 10
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(144, 21)
        Me.txtName.TabIndex = 1
        '
        'TxtUserID1
        '
        Me.TxtUserID1.Location = New System.Drawing.Point(76, 55)
        Me.TxtUserID1.MaxLength = 10
        Me.TxtUserID1.Name = "TxtUserID1"
        Me.TxtUserID1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtUserID1.Size = New System.Drawing.Size(144, 21)
        Me.TxtUserID1.TabIndex = 2
        '
        'txtUserID2
        '
        Me.txtUserID2.Location = New System.Drawing.Point(309, 55)
        Me.txtUserID2.MaxLength = 10
        Me.txtUserID2.Name = "txtUserID2"
        Me.txtUserID2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtUserID2.Size = New System.Drawing.Size(144, 21)
        Me.txtUserID2.TabIndex = 3
        '
        'cmbBm
        '
        Me.cmbBm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBm.FormattingEnabled = True
        Me.cmbBm.Location = New System.Drawing.Point(76, 93)
        Me.cmbBm.Name = "cmbBm"
        Me.cmbBm.Size = New System.Drawing.Size(250, 20)
        Me.cmbBm.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "用户编号："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(243, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "用户名："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(243, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "重输密码："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "密码："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "所属部门："
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(492, 14)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(86, 23)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "添加(&A)"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(492, 58)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(86, 23)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnQX
        '
        Me.btnQX.Location = New System.Drawing.Point(492, 144)
        Me.btnQX.Name = "btnQX"
        Me.btnQX.Size = New System.Drawing.Size(86, 23)
        Me.btnQX.TabIndex = 7
        Me.btnQX.Text = "权限设置(&Q)"
        Me.btnQX.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.Location = New System.Drawing.Point(492, 186)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(86, 23)
        Me.btnDel.TabIndex = 8
        Me.btnDel.Text = "删除(&D)"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(491, 309)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(86, 23)
        Me.btnHelp.TabIndex = 9
        Me.btnHelp.Text = "帮助(&H)"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtgView)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 131)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(440, 204)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "以有用户"
        '
        'dtgView
        '
        Me.dtgView.AllowUserToAddRows = False
        Me.dtgView.AllowUserToDeleteRows = False
        Me.dtgView.BackgroundColor = System.Drawing.Color.White
        Me.dtgView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dtgView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgView.ContextMenuStrip = Me.cntMenu
        Me.dtgView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgView.Location = New System.Drawing.Point(3, 17)
        Me.dtgView.Name = "dtgView"
        Me.dtgView.ReadOnly = True
        Me.dtgView.RowHeadersWidth = 25
        Me.dtgView.RowTemplate.Height = 23
        Me.dtgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgView.Size = New System.Drawing.Size(434, 184)
        Me.dtgView.TabIndex = 0
        '
        'cntMenu
        '
        Me.cntMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.刷新RToolStripMenuItem, Me.ToolStripSeparator1, Me.权限设置QToolStripMenuItem, Me.ToolStripSeparator2, Me.删除DToolStripMenuItem, Me.ToolStripSeparator3, Me.全选AToolStripMenuItem})
        Me.cntMenu.Name = "cntMenu"
        Me.cntMenu.Size = New System.Drawing.Size(155, 110)
        '
        '刷新RToolStripMenuItem
        '
        Me.刷新RToolStripMenuItem.Image = CType(resources.GetObject("刷新RToolStripMenuItem.Image"), System.Drawing.Image)
        Me.刷新RToolStripMenuItem.Name = "刷新RToolStripMenuItem"
        Me.刷新RToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.刷新RToolStripMenuItem.Text = "刷新(&R)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(151, 6)
        '
        '权限设置QToolStripMenuItem
        '
        Me.权限设置QToolStripMenuItem.Image = CType(resources.GetObject("权限设置QToolStripMenuItem.Image"), System.Drawing.Image)
        Me.权限设置QToolStripMenuItem.Name = "权限设置QToolStripMenuItem"
        Me.权限设置QToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.权限设置QToolStripMenuItem.Text = "权限设置...(&Q)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(151, 6)
        '
        '删除DToolStripMenuItem
        '
        Me.删除DToolStripMenuItem.Image = CType(resources.GetObject("删除DToolStripMenuItem.Image"), System.Drawing.Image)
        Me.删除DToolStripMenuItem.Name = "删除DToolStripMenuItem"
        Me.删除DToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.删除DToolStripMenuItem.Text = "删除(&D)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(151, 6)
        '
        '全选AToolStripMenuItem
        '
        Me.全选AToolStripMenuItem.Name = "全选AToolStripMenuItem"
        Me.全选AToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.全选AToolStripMenuItem.Text = "全选(&A)"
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
        'UserSet
        '
        Me.AcceptButton = Me.btnAdd
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(589, 345)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnQX)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbBm)
        Me.Controls.Add(Me.txtUserID2)
        Me.Controls.Add(Me.TxtUserID1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtNo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UserSet"
        Me.Text = "用户设置"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dtgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cntMenu.ResumeLayout(False)
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNo As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents TxtUserID1 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserID2 As System.Windows.Forms.TextBox
    Friend WithEvents cmbBm As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnQX As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtgView As System.Windows.Forms.DataGridView
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents cntMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 刷新RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 权限设置QToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 删除DToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 全选AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
