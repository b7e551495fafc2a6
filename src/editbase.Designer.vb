<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class editbase
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(editbase))
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbLuiName = New System.Windows.Forms.ComboBox
        Me.cntMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.设置计量单位DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.产品类别设置LToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbDw = New System.Windows.Forms.ComboBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.txtNO = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.cntMenu.SuspendLayout()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "所属类别："
        '
        'cmbLuiName
        '
        Me.cmbLuiName.ContextMenuStrip = Me.cntMenu
        Me.cmbLuiName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLuiName.FormattingEnabled = True
        Me.cmbLuiName.Location = New System.Drawing.Point(94, 124)
        Me.cmbLuiName.MaxLength = 15
        Me.cmbLuiName.Name = "cmbLuiName"
        Me.cmbLuiName.Size = New System.Drawing.Size(175, 20)
        Me.cmbLuiName.TabIndex = 13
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
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(297, 48)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 15
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "计量单位："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "产品名称："
        '
        'ErrPro
        '
        Me.ErrPro.ContainerControl = Me
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "产品编号："
        '
        'cmbDw
        '
        Me.cmbDw.ContextMenuStrip = Me.cntMenu
        Me.cmbDw.FormattingEnabled = True
        Me.cmbDw.Items.AddRange(New Object() {"条", "米", "台", "千克"})
        Me.cmbDw.Location = New System.Drawing.Point(94, 87)
        Me.cmbDw.MaxLength = 8
        Me.cmbDw.Name = "cmbDw"
        Me.cmbDw.Size = New System.Drawing.Size(175, 20)
        Me.cmbDw.TabIndex = 12
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(94, 50)
        Me.txtName.MaxLength = 30
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(175, 21)
        Me.txtName.TabIndex = 11
        '
        'txtNO
        '
        Me.txtNO.Location = New System.Drawing.Point(94, 12)
        Me.txtNO.MaxLength = 10
        Me.txtNO.Name = "txtNO"
        Me.txtNO.Size = New System.Drawing.Size(175, 21)
        Me.txtNO.TabIndex = 10
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(297, 10)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "保存(&S)"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'editbase
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(388, 159)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.cmbLuiName)
        Me.Controls.Add(Me.btnClose)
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
        Me.Name = "editbase"
        Me.Text = "产品信息修改"
        Me.cntMenu.ResumeLayout(False)
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbLuiName As System.Windows.Forms.ComboBox
    Friend WithEvents cntMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 设置计量单位DToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 产品类别设置LToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbDw As System.Windows.Forms.ComboBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtNO As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
