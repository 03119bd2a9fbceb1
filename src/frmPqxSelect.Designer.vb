<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPqxSelect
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
        Me.rbutJm = New System.Windows.Forms.RadioButton()
        Me.rbutJd = New System.Windows.Forms.RadioButton()
        Me.butPqxLxCancel = New System.Windows.Forms.Button()
        Me.butPqxLxOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'rbutJm
        '
        Me.rbutJm.Location = New System.Drawing.Point(129, 27)
        Me.rbutJm.Name = "rbutJm"
        Me.rbutJm.Size = New System.Drawing.Size(76, 20)
        Me.rbutJm.TabIndex = 5
        Me.rbutJm.TabStop = False
        Me.rbutJm.Text = "积木法"
        '
        'rbutJd
        '
        Me.rbutJd.Checked = True
        Me.rbutJd.Location = New System.Drawing.Point(44, 27)
        Me.rbutJd.Name = "rbutJd"
        Me.rbutJd.Size = New System.Drawing.Size(79, 20)
        Me.rbutJd.TabIndex = 4
        Me.rbutJd.Text = "交点法"
        '
        'butPqxLxCancel
        '
        Me.butPqxLxCancel.Location = New System.Drawing.Point(128, 63)
        Me.butPqxLxCancel.Name = "butPqxLxCancel"
        Me.butPqxLxCancel.Size = New System.Drawing.Size(72, 20)
        Me.butPqxLxCancel.TabIndex = 9
        Me.butPqxLxCancel.Text = "取 消"
        '
        'butPqxLxOK
        '
        Me.butPqxLxOK.Location = New System.Drawing.Point(40, 63)
        Me.butPqxLxOK.Name = "butPqxLxOK"
        Me.butPqxLxOK.Size = New System.Drawing.Size(72, 20)
        Me.butPqxLxOK.TabIndex = 8
        Me.butPqxLxOK.Text = "确 定"
        '
        'frmPqxSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.butPqxLxCancel)
        Me.Controls.Add(Me.butPqxLxOK)
        Me.Controls.Add(Me.rbutJm)
        Me.Controls.Add(Me.rbutJd)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmPqxSelect"
        Me.Text = "选择平曲线类型"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rbutJm As System.Windows.Forms.RadioButton
    Friend WithEvents rbutJd As System.Windows.Forms.RadioButton
    Friend WithEvents butPqxLxCancel As System.Windows.Forms.Button
    Friend WithEvents butPqxLxOK As System.Windows.Forms.Button
End Class
