<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class telnote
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

    '注意: 以下 过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(telnote))
        Me.rich = New System.Windows.Forms.RichTextBox
        Me.SuspendLayout()
        '
        'rich
        '
        Me.rich.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rich.Location = New System.Drawing.Point(0, 0)
        Me.rich.Name = "rich"
        Me.rich.Size = New System.Drawing.Size(292, 266)
        Me.rich.TabIndex = 0
        Me.rich.Text = ""
        '
        'telnote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.rich)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "telnote"
        Me.Text = "详细内容"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rich As System.Windows.Forms.RichTextBox
End Class
