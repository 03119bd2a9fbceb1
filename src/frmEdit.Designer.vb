<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEdit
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
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.lstProject = New System.Windows.Forms.ListBox()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lstProject
        '
        Me.lstProject.Location = New System.Drawing.Point(0, 0)
        Me.lstProject.Name = "lstProject"
        Me.lstProject.Size = New System.Drawing.Size(240, 226)
        Me.lstProject.TabIndex = 7
        '
        'butCancel
        '
        Me.butCancel.Location = New System.Drawing.Point(141, 234)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(72, 20)
        Me.butCancel.TabIndex = 9
        Me.butCancel.Text = "返  回"
        '
        'butOk
        '
        Me.butOk.Location = New System.Drawing.Point(27, 234)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(72, 20)
        Me.butOk.TabIndex = 8
        Me.butOk.Text = "编  辑"
        '
        'frmEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.lstProject)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmEdit"
        Me.Text = "选择要编辑项目"
        Me.ResumeLayout(False)

End Sub
    Friend WithEvents lstProject As System.Windows.Forms.ListBox
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents butOk As System.Windows.Forms.Button
End Class
