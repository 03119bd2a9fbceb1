<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSqxAdd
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

    'Windows 窗体设计器支持所必需的方法
    '不要使用代码编辑器修改它。
    '
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSqxLcAdd = New System.Windows.Forms.TextBox
        Me.txtSqxGcAdd = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSqxBjAdd = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.butSqxAddOk = New System.Windows.Forms.Button
        Me.butSqxAddCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(33, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 20)
        Me.Label1.Text = "变坡点里程"
        '
        'txtSqxLcAdd
        '
        Me.txtSqxLcAdd.Location = New System.Drawing.Point(107, 11)
        Me.txtSqxLcAdd.Name = "txtSqxLcAdd"
        Me.txtSqxLcAdd.Size = New System.Drawing.Size(100, 21)
        Me.txtSqxLcAdd.TabIndex = 1
        '
        'txtSqxGcAdd
        '
        Me.txtSqxGcAdd.Location = New System.Drawing.Point(107, 37)
        Me.txtSqxGcAdd.Name = "txtSqxGcAdd"
        Me.txtSqxGcAdd.Size = New System.Drawing.Size(100, 21)
        Me.txtSqxGcAdd.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(33, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 20)
        Me.Label2.Text = "变坡点高程"
        '
        'txtSqxBjAdd
        '
        Me.txtSqxBjAdd.Location = New System.Drawing.Point(107, 63)
        Me.txtSqxBjAdd.Name = "txtSqxBjAdd"
        Me.txtSqxBjAdd.Size = New System.Drawing.Size(100, 21)
        Me.txtSqxBjAdd.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(33, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 20)
        Me.Label3.Text = "竖曲线半径"
        '
        'butSqxAddOk
        '
        Me.butSqxAddOk.Location = New System.Drawing.Point(41, 90)
        Me.butSqxAddOk.Name = "butSqxAddOk"
        Me.butSqxAddOk.Size = New System.Drawing.Size(72, 20)
        Me.butSqxAddOk.TabIndex = 8
        Me.butSqxAddOk.Text = "确　定"
        '
        'butSqxAddCancel
        '
        Me.butSqxAddCancel.Location = New System.Drawing.Point(127, 90)
        Me.butSqxAddCancel.Name = "butSqxAddCancel"
        Me.butSqxAddCancel.Size = New System.Drawing.Size(72, 20)
        Me.butSqxAddCancel.TabIndex = 9
        Me.butSqxAddCancel.Text = "取　消"
        '
        'frmSqxAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.butSqxAddCancel)
        Me.Controls.Add(Me.butSqxAddOk)
        Me.Controls.Add(Me.txtSqxBjAdd)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSqxGcAdd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSqxLcAdd)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmSqxAdd"
        Me.Text = "添加"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSqxLcAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtSqxGcAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSqxBjAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents butSqxAddOk As System.Windows.Forms.Button
    Friend WithEvents butSqxAddCancel As System.Windows.Forms.Button
End Class
