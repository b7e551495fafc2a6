<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class bjPrintset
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(bjPrintset))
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
        Me.txtLtdName = New System.Windows.Forms.TextBox
        Me.txtLtdAddress = New System.Windows.Forms.TextBox
        Me.txtSenderName = New System.Windows.Forms.TextBox
        Me.txtSenderFax = New System.Windows.Forms.TextBox
        Me.txtSenderTel = New System.Windows.Forms.TextBox
        Me.txtReceiveTel = New System.Windows.Forms.TextBox
        Me.txtReceiveFax = New System.Windows.Forms.TextBox
        Me.txtReceiveName = New System.Windows.Forms.TextBox
        Me.txtAbout = New System.Windows.Forms.TextBox
        Me.rchNote = New System.Windows.Forms.RichTextBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnReport = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.reportDoc = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "公司名称："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 163)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "发件人电话："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "发件人传真："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "发件人："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "公司地址："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(213, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "收件人："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(213, 129)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 12)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "收件人传真："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(213, 163)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 12)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "收件人电话："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 199)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 12)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "关于："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 230)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 12)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "备注："
        '
        'txtLtdName
        '
        Me.txtLtdName.Location = New System.Drawing.Point(85, 15)
        Me.txtLtdName.Name = "txtLtdName"
        Me.txtLtdName.Size = New System.Drawing.Size(310, 21)
        Me.txtLtdName.TabIndex = 10
        '
        'txtLtdAddress
        '
        Me.txtLtdAddress.Location = New System.Drawing.Point(85, 51)
        Me.txtLtdAddress.Name = "txtLtdAddress"
        Me.txtLtdAddress.Size = New System.Drawing.Size(310, 21)
        Me.txtLtdAddress.TabIndex = 11
        '
        'txtSenderName
        '
        Me.txtSenderName.Location = New System.Drawing.Point(85, 88)
        Me.txtSenderName.Name = "txtSenderName"
        Me.txtSenderName.Size = New System.Drawing.Size(110, 21)
        Me.txtSenderName.TabIndex = 12
        '
        'txtSenderFax
        '
        Me.txtSenderFax.Location = New System.Drawing.Point(85, 126)
        Me.txtSenderFax.Name = "txtSenderFax"
        Me.txtSenderFax.Size = New System.Drawing.Size(110, 21)
        Me.txtSenderFax.TabIndex = 13
        '
        'txtSenderTel
        '
        Me.txtSenderTel.Location = New System.Drawing.Point(85, 160)
        Me.txtSenderTel.Name = "txtSenderTel"
        Me.txtSenderTel.Size = New System.Drawing.Size(110, 21)
        Me.txtSenderTel.TabIndex = 14
        '
        'txtReceiveTel
        '
        Me.txtReceiveTel.Location = New System.Drawing.Point(285, 160)
        Me.txtReceiveTel.Name = "txtReceiveTel"
        Me.txtReceiveTel.Size = New System.Drawing.Size(110, 21)
        Me.txtReceiveTel.TabIndex = 17
        '
        'txtReceiveFax
        '
        Me.txtReceiveFax.Location = New System.Drawing.Point(285, 126)
        Me.txtReceiveFax.Name = "txtReceiveFax"
        Me.txtReceiveFax.Size = New System.Drawing.Size(110, 21)
        Me.txtReceiveFax.TabIndex = 16
        '
        'txtReceiveName
        '
        Me.txtReceiveName.Location = New System.Drawing.Point(285, 88)
        Me.txtReceiveName.Name = "txtReceiveName"
        Me.txtReceiveName.Size = New System.Drawing.Size(110, 21)
        Me.txtReceiveName.TabIndex = 15
        '
        'txtAbout
        '
        Me.txtAbout.Location = New System.Drawing.Point(85, 196)
        Me.txtAbout.Name = "txtAbout"
        Me.txtAbout.Size = New System.Drawing.Size(310, 21)
        Me.txtAbout.TabIndex = 18
        '
        'rchNote
        '
        Me.rchNote.Location = New System.Drawing.Point(84, 232)
        Me.rchNote.Name = "rchNote"
        Me.rchNote.Size = New System.Drawing.Size(311, 122)
        Me.rchNote.TabIndex = 19
        Me.rchNote.Text = "一、以上价格未税；" & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(10) & "二、产品保修三年；" & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "三、货到现金付款，或双方商议其它方式；" & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(10) & "四、不明之处，请来电咨询。"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(420, 13)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 20
        Me.btnPrint.Text = "打印(&P)"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnReport
        '
        Me.btnReport.Location = New System.Drawing.Point(420, 49)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(75, 23)
        Me.btnReport.TabIndex = 21
        Me.btnReport.Text = "打印预览(&R)"
        Me.btnReport.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(420, 331)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 22
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'ErrPro
        '
        Me.ErrPro.ContainerControl = Me
        '
        'bjPrintset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(507, 366)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.rchNote)
        Me.Controls.Add(Me.txtAbout)
        Me.Controls.Add(Me.txtReceiveTel)
        Me.Controls.Add(Me.txtReceiveFax)
        Me.Controls.Add(Me.txtReceiveName)
        Me.Controls.Add(Me.txtSenderTel)
        Me.Controls.Add(Me.txtSenderFax)
        Me.Controls.Add(Me.txtSenderName)
        Me.Controls.Add(Me.txtLtdAddress)
        Me.Controls.Add(Me.txtLtdName)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "bjPrintset"
        Me.Text = "打印选项"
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
    Friend WithEvents txtLtdName As System.Windows.Forms.TextBox
    Friend WithEvents txtLtdAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtSenderName As System.Windows.Forms.TextBox
    Friend WithEvents txtSenderFax As System.Windows.Forms.TextBox
    Friend WithEvents txtSenderTel As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiveTel As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiveFax As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiveName As System.Windows.Forms.TextBox
    Friend WithEvents txtAbout As System.Windows.Forms.TextBox
    Friend WithEvents rchNote As System.Windows.Forms.RichTextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnReport As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents reportDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
End Class
