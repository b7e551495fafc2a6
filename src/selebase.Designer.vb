<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class selebase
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(selebase))
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbLui = New System.Windows.Forms.ComboBox
        Me.txtNO = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.dtgView = New System.Windows.Forms.DataGridView
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSelectName = New System.Windows.Forms.TextBox
        Me.btnSeek = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnSelect = New System.Windows.Forms.Button
        CType(Me.dtgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "产品类别："
        '
        'cmbLui
        '
        Me.cmbLui.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLui.FormattingEnabled = True
        Me.cmbLui.Location = New System.Drawing.Point(83, 14)
        Me.cmbLui.Name = "cmbLui"
        Me.cmbLui.Size = New System.Drawing.Size(231, 20)
        Me.cmbLui.TabIndex = 0
        '
        'txtNO
        '
        Me.txtNO.Location = New System.Drawing.Point(83, 52)
        Me.txtNO.Name = "txtNO"
        Me.txtNO.Size = New System.Drawing.Size(231, 21)
        Me.txtNO.TabIndex = 1
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(83, 91)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(231, 21)
        Me.txtName.TabIndex = 2
        '
        'dtgView
        '
        Me.dtgView.AllowUserToAddRows = False
        Me.dtgView.AllowUserToDeleteRows = False
        Me.dtgView.BackgroundColor = System.Drawing.Color.White
        Me.dtgView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dtgView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgView.Location = New System.Drawing.Point(12, 127)
        Me.dtgView.MultiSelect = False
        Me.dtgView.Name = "dtgView"
        Me.dtgView.ReadOnly = True
        Me.dtgView.RowHeadersWidth = 25
        Me.dtgView.RowTemplate.Height = 23
        Me.dtgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgView.Size = New System.Drawing.Size(420, 195)
        Me.dtgView.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "产品名称："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "产品编号："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 343)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "当前选择的产品："
        '
        'txtSelectName
        '
        Me.txtSelectName.ForeColor = System.Drawing.Color.Blue
        Me.txtSelectName.Location = New System.Drawing.Point(12, 364)
        Me.txtSelectName.Name = "txtSelectName"
        Me.txtSelectName.ReadOnly = True
        Me.txtSelectName.Size = New System.Drawing.Size(302, 21)
        Me.txtSelectName.TabIndex = 4
        '
        'btnSeek
        '
        Me.btnSeek.Location = New System.Drawing.Point(348, 11)
        Me.btnSeek.Name = "btnSeek"
        Me.btnSeek.Size = New System.Drawing.Size(84, 23)
        Me.btnSeek.TabIndex = 5
        Me.btnSeek.Text = "查询(&F)"
        Me.btnSeek.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(348, 50)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(84, 23)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(348, 89)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(84, 23)
        Me.btnNew.TabIndex = 7
        Me.btnNew.Text = "新产品(&N)"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSelect
        '
        Me.btnSelect.Location = New System.Drawing.Point(348, 362)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(84, 23)
        Me.btnSelect.TabIndex = 8
        Me.btnSelect.Text = "添加(&T)"
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'selebase
        '
        Me.AcceptButton = Me.btnSeek
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(447, 398)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSeek)
        Me.Controls.Add(Me.txtSelectName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtgView)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtNO)
        Me.Controls.Add(Me.cmbLui)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "selebase"
        Me.Text = "输入产品"
        CType(Me.dtgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbLui As System.Windows.Forms.ComboBox
    Friend WithEvents txtNO As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents dtgView As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSelectName As System.Windows.Forms.TextBox
    Friend WithEvents btnSeek As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
End Class
