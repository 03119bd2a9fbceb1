<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSqxEdit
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
    Friend WithEvents butSqxEditCancel As System.Windows.Forms.Button
    Friend WithEvents butSqxEditOk As System.Windows.Forms.Button
    Friend WithEvents txtSqxBjEdit As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSqxGcEdit As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSqxLcEdit As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.butSqxEditCancel = New System.Windows.Forms.Button()
        Me.butSqxEditOk = New System.Windows.Forms.Button()
        Me.txtSqxBjEdit = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSqxGcEdit = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSqxLcEdit = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'butSqxEditCancel
        '
        Me.butSqxEditCancel.Location = New System.Drawing.Point(127, 84)
        Me.butSqxEditCancel.Name = "butSqxEditCancel"
        Me.butSqxEditCancel.Size = New System.Drawing.Size(72, 20)
        Me.butSqxEditCancel.TabIndex = 17
        Me.butSqxEditCancel.Text = "取　消"
        '
        'butSqxEditOk
        '
        Me.butSqxEditOk.Location = New System.Drawing.Point(41, 84)
        Me.butSqxEditOk.Name = "butSqxEditOk"
        Me.butSqxEditOk.Size = New System.Drawing.Size(72, 20)
        Me.butSqxEditOk.TabIndex = 16
        Me.butSqxEditOk.Text = "确　定"
        '
        'txtSqxBjEdit
        '
        Me.txtSqxBjEdit.Location = New System.Drawing.Point(107, 57)
        Me.txtSqxBjEdit.Name = "txtSqxBjEdit"
        Me.txtSqxBjEdit.Size = New System.Drawing.Size(100, 21)
        Me.txtSqxBjEdit.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(33, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 20)
        Me.Label3.Text = "竖曲线半径"
        '
        'txtSqxGcEdit
        '
        Me.txtSqxGcEdit.Location = New System.Drawing.Point(107, 31)
        Me.txtSqxGcEdit.Name = "txtSqxGcEdit"
        Me.txtSqxGcEdit.Size = New System.Drawing.Size(100, 21)
        Me.txtSqxGcEdit.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(33, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 20)
        Me.Label2.Text = "变坡点高程"
        '
        'txtSqxLcEdit
        '
        Me.txtSqxLcEdit.Location = New System.Drawing.Point(107, 5)
        Me.txtSqxLcEdit.Name = "txtSqxLcEdit"
        Me.txtSqxLcEdit.Size = New System.Drawing.Size(100, 21)
        Me.txtSqxLcEdit.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(33, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 20)
        Me.Label1.Text = "变坡点里程"
        '
        'frmSqxEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.butSqxEditCancel)
        Me.Controls.Add(Me.butSqxEditOk)
        Me.Controls.Add(Me.txtSqxBjEdit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSqxGcEdit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSqxLcEdit)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmSqxEdit"
        Me.Text = "修改"
        Me.ResumeLayout(False)

    End Sub

End Class
