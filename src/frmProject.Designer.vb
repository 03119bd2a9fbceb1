<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProject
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProject))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.butProjectCancel = New System.Windows.Forms.Button()
        Me.butProjectOk = New System.Windows.Forms.Button()
        Me.lstProject = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'butProjectCancel
        '
        Me.butProjectCancel.Location = New System.Drawing.Point(136, 237)
        Me.butProjectCancel.Name = "butProjectCancel"
        Me.butProjectCancel.Size = New System.Drawing.Size(72, 20)
        Me.butProjectCancel.TabIndex = 5
        Me.butProjectCancel.Text = "取　消"
        '
        'butProjectOk
        '
        Me.butProjectOk.Location = New System.Drawing.Point(22, 237)
        Me.butProjectOk.Name = "butProjectOk"
        Me.butProjectOk.Size = New System.Drawing.Size(72, 20)
        Me.butProjectOk.TabIndex = 4
        Me.butProjectOk.Text = "确 定"
        '
        'lstProject
        '
        Me.lstProject.Location = New System.Drawing.Point(0, 0)
        Me.lstProject.Name = "lstProject"
        Me.lstProject.Size = New System.Drawing.Size(240, 226)
        Me.lstProject.TabIndex = 6
        '
        'frmProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.lstProject)
        Me.Controls.Add(Me.butProjectCancel)
        Me.Controls.Add(Me.butProjectOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmProject"
        Me.Text = "选择项目"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents butProjectCancel As System.Windows.Forms.Button
    Friend WithEvents butProjectOk As System.Windows.Forms.Button
    Friend WithEvents lstProject As System.Windows.Forms.ListBox
End Class
