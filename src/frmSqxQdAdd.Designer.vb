<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSqxQdAdd
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub

    '窗体重写 dispose 以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtQdlc As System.Windows.Forms.TextBox
    Friend WithEvents txtQdgc As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents butOk As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtQdlc = New System.Windows.Forms.TextBox()
        Me.txtQdgc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.butOk = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(237, 29)
        Me.Label1.Text = "（起点必须在竖曲线起点或竖曲线起点之前的直线上）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 20)
        Me.Label2.Text = "起点里程"
        '
        'txtQdlc
        '
        Me.txtQdlc.Location = New System.Drawing.Point(86, 29)
        Me.txtQdlc.Name = "txtQdlc"
        Me.txtQdlc.Size = New System.Drawing.Size(124, 21)
        Me.txtQdlc.TabIndex = 2
        '
        'txtQdgc
        '
        Me.txtQdgc.Location = New System.Drawing.Point(86, 51)
        Me.txtQdgc.Name = "txtQdgc"
        Me.txtQdgc.Size = New System.Drawing.Size(124, 21)
        Me.txtQdgc.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 20)
        Me.Label3.Text = "起点高程"
        '
        'butOk
        '
        Me.butOk.Location = New System.Drawing.Point(39, 78)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(72, 20)
        Me.butOk.TabIndex = 14
        Me.butOk.Text = "确  定"
        '
        'butCancel
        '
        Me.butCancel.Location = New System.Drawing.Point(130, 78)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(72, 20)
        Me.butCancel.TabIndex = 15
        Me.butCancel.Text = "取  消"
        '
        'frmSqxQdAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.txtQdgc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtQdlc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmSqxQdAdd"
        Me.Text = "竖曲线起点"
        Me.ResumeLayout(False)

    End Sub

End Class
