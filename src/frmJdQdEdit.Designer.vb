<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJdQdEdit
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.butEditJdQdCancel = New System.Windows.Forms.Button()
        Me.butEditJdQdOK = New System.Windows.Forms.Button()
        Me.txtEditJdQdY = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtEditJdQdX = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEditJdQdLc = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(28, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 40)
        Me.Label4.Text = "注意：起点必须在ZH点或者ZH点之前的直线上！"
        '
        'butEditJdQdCancel
        '
        Me.butEditJdQdCancel.Location = New System.Drawing.Point(140, 80)
        Me.butEditJdQdCancel.Name = "butEditJdQdCancel"
        Me.butEditJdQdCancel.Size = New System.Drawing.Size(72, 20)
        Me.butEditJdQdCancel.TabIndex = 18
        Me.butEditJdQdCancel.Text = "取　消"
        '
        'butEditJdQdOK
        '
        Me.butEditJdQdOK.Location = New System.Drawing.Point(47, 80)
        Me.butEditJdQdOK.Name = "butEditJdQdOK"
        Me.butEditJdQdOK.Size = New System.Drawing.Size(68, 20)
        Me.butEditJdQdOK.TabIndex = 17
        Me.butEditJdQdOK.Text = "确　定"
        '
        'txtEditJdQdY
        '
        Me.txtEditJdQdY.Location = New System.Drawing.Point(94, 53)
        Me.txtEditJdQdY.Name = "txtEditJdQdY"
        Me.txtEditJdQdY.Size = New System.Drawing.Size(118, 21)
        Me.txtEditJdQdY.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(28, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 20)
        Me.Label3.Text = "起点Y坐标"
        '
        'txtEditJdQdX
        '
        Me.txtEditJdQdX.Location = New System.Drawing.Point(94, 28)
        Me.txtEditJdQdX.Name = "txtEditJdQdX"
        Me.txtEditJdQdX.Size = New System.Drawing.Size(118, 21)
        Me.txtEditJdQdX.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(28, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 20)
        Me.Label2.Text = "起点X坐标"
        '
        'txtEditJdQdLc
        '
        Me.txtEditJdQdLc.Location = New System.Drawing.Point(94, 3)
        Me.txtEditJdQdLc.Name = "txtEditJdQdLc"
        Me.txtEditJdQdLc.Size = New System.Drawing.Size(118, 21)
        Me.txtEditJdQdLc.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(28, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.Text = "起点里程"
        '
        'frmJdQdEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.butEditJdQdCancel)
        Me.Controls.Add(Me.butEditJdQdOK)
        Me.Controls.Add(Me.txtEditJdQdY)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtEditJdQdX)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtEditJdQdLc)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmJdQdEdit"
        Me.Text = "修改"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents butEditJdQdCancel As System.Windows.Forms.Button
    Friend WithEvents butEditJdQdOK As System.Windows.Forms.Button
    Friend WithEvents txtEditJdQdY As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEditJdQdX As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEditJdQdLc As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
