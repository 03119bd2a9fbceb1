<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZp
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
    Private mainMenu1 As System.Windows.Forms.MainMenu

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmZp))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.butZpNext = New System.Windows.Forms.Button
        Me.butZpBack = New System.Windows.Forms.Button
        Me.txtZpxd = New System.Windows.Forms.TextBox
        Me.txtZpxc = New System.Windows.Forms.TextBox
        Me.txtZppk = New System.Windows.Forms.TextBox
        Me.txtZpgd = New System.Windows.Forms.TextBox
        Me.txtZpsd = New System.Windows.Forms.TextBox
        Me.txtZpsc = New System.Windows.Forms.TextBox
        Me.txtJzkd = New System.Windows.Forms.TextBox
        Me.txtPdgc = New System.Windows.Forms.TextBox
        Me.txtPdlc = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'butZpNext
        '
        Me.butZpNext.Location = New System.Drawing.Point(131, 139)
        Me.butZpNext.Name = "butZpNext"
        Me.butZpNext.Size = New System.Drawing.Size(72, 20)
        Me.butZpNext.TabIndex = 43
        Me.butZpNext.Text = "下一步"
        '
        'butZpBack
        '
        Me.butZpBack.Location = New System.Drawing.Point(37, 139)
        Me.butZpBack.Name = "butZpBack"
        Me.butZpBack.Size = New System.Drawing.Size(72, 20)
        Me.butZpBack.TabIndex = 42
        Me.butZpBack.Text = "返　回"
        '
        'txtZpxd
        '
        Me.txtZpxd.Location = New System.Drawing.Point(178, 113)
        Me.txtZpxd.Name = "txtZpxd"
        Me.txtZpxd.Size = New System.Drawing.Size(51, 21)
        Me.txtZpxd.TabIndex = 41
        '
        'txtZpxc
        '
        Me.txtZpxc.Location = New System.Drawing.Point(178, 91)
        Me.txtZpxc.Name = "txtZpxc"
        Me.txtZpxc.Size = New System.Drawing.Size(51, 21)
        Me.txtZpxc.TabIndex = 40
        '
        'txtZppk
        '
        Me.txtZppk.Location = New System.Drawing.Point(178, 69)
        Me.txtZppk.Name = "txtZppk"
        Me.txtZppk.Size = New System.Drawing.Size(51, 21)
        Me.txtZppk.TabIndex = 39
        '
        'txtZpgd
        '
        Me.txtZpgd.Location = New System.Drawing.Point(67, 113)
        Me.txtZpgd.Name = "txtZpgd"
        Me.txtZpgd.Size = New System.Drawing.Size(50, 21)
        Me.txtZpgd.TabIndex = 38
        '
        'txtZpsd
        '
        Me.txtZpsd.Location = New System.Drawing.Point(67, 91)
        Me.txtZpsd.Name = "txtZpsd"
        Me.txtZpsd.Size = New System.Drawing.Size(50, 21)
        Me.txtZpsd.TabIndex = 37
        '
        'txtZpsc
        '
        Me.txtZpsc.Location = New System.Drawing.Point(67, 69)
        Me.txtZpsc.Name = "txtZpsc"
        Me.txtZpsc.Size = New System.Drawing.Size(50, 21)
        Me.txtZpsc.TabIndex = 36
        '
        'txtJzkd
        '
        Me.txtJzkd.Location = New System.Drawing.Point(67, 47)
        Me.txtJzkd.Name = "txtJzkd"
        Me.txtJzkd.Size = New System.Drawing.Size(162, 21)
        Me.txtJzkd.TabIndex = 35
        '
        'txtPdgc
        '
        Me.txtPdgc.Location = New System.Drawing.Point(67, 25)
        Me.txtPdgc.Name = "txtPdgc"
        Me.txtPdgc.Size = New System.Drawing.Size(162, 21)
        Me.txtPdgc.TabIndex = 34
        '
        'txtPdlc
        '
        Me.txtPdlc.Location = New System.Drawing.Point(67, 3)
        Me.txtPdlc.Name = "txtPdlc"
        Me.txtPdlc.Size = New System.Drawing.Size(162, 21)
        Me.txtPdlc.TabIndex = 33
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(123, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 20)
        Me.Label7.Text = "下短坡度"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(123, 93)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 20)
        Me.Label8.Text = "下长坡度"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(123, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 20)
        Me.Label9.Text = "平台宽度"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(11, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 20)
        Me.Label6.Text = "上锥高度"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(11, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 20)
        Me.Label5.Text = "上短坡度"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(11, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 20)
        Me.Label4.Text = "上长坡度"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(11, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 20)
        Me.Label3.Text = "距中宽度"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(11, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 20)
        Me.Label2.Text = "坡顶高程"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(11, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 20)
        Me.Label1.Text = "坡顶里程"
        '
        'frmZp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.butZpNext)
        Me.Controls.Add(Me.butZpBack)
        Me.Controls.Add(Me.txtZpxd)
        Me.Controls.Add(Me.txtZpxc)
        Me.Controls.Add(Me.txtZppk)
        Me.Controls.Add(Me.txtZpgd)
        Me.Controls.Add(Me.txtZpsd)
        Me.Controls.Add(Me.txtZpsc)
        Me.Controls.Add(Me.txtJzkd)
        Me.Controls.Add(Me.txtPdgc)
        Me.Controls.Add(Me.txtPdlc)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmZp"
        Me.Text = "锥坡参数设置"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents butZpNext As System.Windows.Forms.Button
    Friend WithEvents butZpBack As System.Windows.Forms.Button
    Friend WithEvents txtZpxd As System.Windows.Forms.TextBox
    Friend WithEvents txtZpxc As System.Windows.Forms.TextBox
    Friend WithEvents txtZppk As System.Windows.Forms.TextBox
    Friend WithEvents txtZpgd As System.Windows.Forms.TextBox
    Friend WithEvents txtZpsd As System.Windows.Forms.TextBox
    Friend WithEvents txtZpsc As System.Windows.Forms.TextBox
    Friend WithEvents txtJzkd As System.Windows.Forms.TextBox
    Friend WithEvents txtPdgc As System.Windows.Forms.TextBox
    Friend WithEvents txtPdlc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
