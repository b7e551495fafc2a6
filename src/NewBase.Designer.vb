<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewBase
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewBase))
        Me.txtNO = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.cmbDw = New System.Windows.Forms.ComboBox
        Me.cntMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.设置计量单位DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.产品类别设置LToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbLuiName = New System.Windows.Forms.ComboBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cntMenu.SuspendLayout()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtNO
        '
        Me.txtNO.Location = New System.Drawing.Point(98, 21)
        Me.txtNO.MaxLength = 10
        Me.txtNO.Name = "txtNO"
        Me.txtNO.Size = New System.Drawing.Size(175, 21)
        Me.txtNO.TabIndex = 0
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(98, 59)
        Me.txtName.MaxLength = 30
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(175, 21)
        Me.txtName.TabIndex = 1
        '
        'cmbDw
        '
        Me.cmbDw.ContextMenuStrip = Me.cntMenu
        Me.cmbDw.FormattingEnabled = True
        Me.cmbDw.Items.AddRange(New Object() {"条", "米", "台", "千克"})
        Me.cmbDw.Location = New System.Drawing.Point(98, 96)
        Me.cmbDw.MaxLength = 8
        Me.cmbDw.Name = "cmbDw"
        Me.cmbDw.Size = New System.Drawing.Size(175, 20)
        Me.cmbDw.TabIndex = 2
        '
        'cntMenu
        '
        Me.cntMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.设置计量单位DToolStripMenuItem, Me.ToolStripSeparator1, Me.产品类别设置LToolStripMenuItem})
        Me.cntMenu.Name = "cntMenu"
        Me.cntMenu.Size = New System.Drawing.Size(179, 54)
        '
        '设置计量单位DToolStripMenuItem
        '
        Me.设置计量单位DToolStripMenuItem.Image = CType(resources.GetObject("设置计量单位DToolStripMenuItem.Image"), System.Drawing.Image)
        Me.设置计量单位DToolStripMenuItem.Name = "设置计量单位DToolStripMenuItem"
        Me.设置计量单位DToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.设置计量单位DToolStripMenuItem.Text = "设置计量单位...(&D)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(175, 6)
        '
        '产品类别设置LToolStripMenuItem
        '
        Me.产品类别设置LToolStripMenuItem.Image = CType(resources.GetObject("产品类别设置LToolStripMenuItem.Image"), System.Drawing.Image)
        Me.产品类别设置LToolStripMenuItem.Name = "产品类别设置LToolStripMenuItem"
        Me.产品类别设置LToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.产品类别设置LToolStripMenuItem.Text = "产品类别设置...(L)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "产品编号："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "产品名称："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "计量单位："
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(301, 19)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "保存(&S)"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(301, 57)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'ErrPro
        '
        Me.ErrPro.ContainerControl = Me
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "所属类别："
        '
        'cmbLuiName
        '
        Me.cmbLuiName.ContextMenuStrip = Me.cntMenu
        Me.cmbLuiName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLuiName.FormattingEnabled = True
        Me.cmbLuiName.Location = New System.Drawing.Point(98, 133)
        Me.cmbLuiName.MaxLength = 15
        Me.cmbLuiName.Name = "cmbLuiName"
        Me.cmbLuiName.Size = New System.Drawing.Size(175, 20)
        Me.cmbLuiName.TabIndex = 3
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
        'NewBase
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(395, 170)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbLuiName)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbDw)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtNO)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewBase"
        Me.Text = "产品名称"
        Me.cntMenu.ResumeLayout(False)
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNO As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents cmbDw As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbLuiName As System.Windows.Forms.ComboBox
    Friend WithEvents cntMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 设置计量单位DToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 产品类别设置LToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
