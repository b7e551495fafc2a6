<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class seekbase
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSeek = New System.Windows.Forms.TextBox
        Me.btnSeek = New System.Windows.Forms.Button
        Me.dtgView = New System.Windows.Forms.DataGridView
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dtgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "产品编号或名称："
        '
        'txtSeek
        '
        Me.txtSeek.Location = New System.Drawing.Point(112, 12)
        Me.txtSeek.Name = "txtSeek"
        Me.txtSeek.Size = New System.Drawing.Size(260, 21)
        Me.txtSeek.TabIndex = 1
        '
        'btnSeek
        '
        Me.btnSeek.Location = New System.Drawing.Point(378, 11)
        Me.btnSeek.Name = "btnSeek"
        Me.btnSeek.Size = New System.Drawing.Size(84, 23)
        Me.btnSeek.TabIndex = 2
        Me.btnSeek.Text = "查找(&F)"
        Me.btnSeek.UseVisualStyleBackColor = True
        '
        'dtgView
        '
        Me.dtgView.AllowUserToAddRows = False
        Me.dtgView.AllowUserToDeleteRows = False
        Me.dtgView.Location = New System.Drawing.Point(12, 42)
        Me.dtgView.Name = "dtgView"
        Me.dtgView.ReadOnly = True
        Me.dtgView.RowHeadersWidth = 24
        Me.dtgView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgView.Size = New System.Drawing.Size(450, 240)
        Me.dtgView.TabIndex = 3
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(378, 290)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(84, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'seekbase
        '
        Me.AcceptButton = Me.btnSeek
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(474, 324)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dtgView)
        Me.Controls.Add(Me.btnSeek)
        Me.Controls.Add(Me.txtSeek)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "seekbase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "查找"
        CType(Me.dtgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSeek As System.Windows.Forms.TextBox
    Friend WithEvents btnSeek As System.Windows.Forms.Button
    Friend WithEvents dtgView As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
