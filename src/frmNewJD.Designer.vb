<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewJD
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
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtJdAddX = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtJdAddY = New System.Windows.Forms.TextBox
        Me.txtJdAddHqT = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtJdAddHqO = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtJdAddBj = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.butJdAddOK = New System.Windows.Forms.Button
        Me.butJdAddCancel = New System.Windows.Forms.Button
        Me.txtJdAddJdh = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(33, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 18)
        Me.Label1.Text = "交点X坐标　"
        '
        'txtJdAddX
        '
        Me.txtJdAddX.Location = New System.Drawing.Point(106, 27)
        Me.txtJdAddX.Name = "txtJdAddX"
        Me.txtJdAddX.Size = New System.Drawing.Size(102, 21)
        Me.txtJdAddX.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(33, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 20)
        Me.Label3.Text = "交点Y坐标"
        '
        'txtJdAddY
        '
        Me.txtJdAddY.Location = New System.Drawing.Point(106, 50)
        Me.txtJdAddY.Name = "txtJdAddY"
        Me.txtJdAddY.Size = New System.Drawing.Size(102, 21)
        Me.txtJdAddY.TabIndex = 5
        '
        'txtJdAddHqT
        '
        Me.txtJdAddHqT.Location = New System.Drawing.Point(106, 96)
        Me.txtJdAddHqT.Name = "txtJdAddHqT"
        Me.txtJdAddHqT.Size = New System.Drawing.Size(102, 21)
        Me.txtJdAddHqT.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(32, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 20)
        Me.Label6.Text = "第二缓曲长"
        '
        'txtJdAddHqO
        '
        Me.txtJdAddHqO.Location = New System.Drawing.Point(106, 73)
        Me.txtJdAddHqO.Name = "txtJdAddHqO"
        Me.txtJdAddHqO.Size = New System.Drawing.Size(102, 21)
        Me.txtJdAddHqO.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(32, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 20)
        Me.Label7.Text = "第一缓曲长"
        '
        'txtJdAddBj
        '
        Me.txtJdAddBj.Location = New System.Drawing.Point(106, 119)
        Me.txtJdAddBj.Name = "txtJdAddBj"
        Me.txtJdAddBj.Size = New System.Drawing.Size(102, 21)
        Me.txtJdAddBj.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(33, 121)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 20)
        Me.Label9.Text = "曲线半径"
        '
        'butJdAddOK
        '
        Me.butJdAddOK.Location = New System.Drawing.Point(38, 147)
        Me.butJdAddOK.Name = "butJdAddOK"
        Me.butJdAddOK.Size = New System.Drawing.Size(72, 20)
        Me.butJdAddOK.TabIndex = 25
        Me.butJdAddOK.Text = "确  定"
        '
        'butJdAddCancel
        '
        Me.butJdAddCancel.Location = New System.Drawing.Point(131, 147)
        Me.butJdAddCancel.Name = "butJdAddCancel"
        Me.butJdAddCancel.Size = New System.Drawing.Size(72, 20)
        Me.butJdAddCancel.TabIndex = 26
        Me.butJdAddCancel.Text = "取  消"
        '
        'txtJdAddJdh
        '
        Me.txtJdAddJdh.Location = New System.Drawing.Point(106, 4)
        Me.txtJdAddJdh.Name = "txtJdAddJdh"
        Me.txtJdAddJdh.Size = New System.Drawing.Size(102, 21)
        Me.txtJdAddJdh.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(33, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 18)
        Me.Label2.Text = "交  点  号"
        '
        'frmNewJD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.txtJdAddJdh)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.butJdAddCancel)
        Me.Controls.Add(Me.butJdAddOK)
        Me.Controls.Add(Me.txtJdAddBj)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtJdAddHqT)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtJdAddHqO)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtJdAddY)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtJdAddX)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmNewJD"
        Me.Text = "添加"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtJdAddX As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtJdAddY As System.Windows.Forms.TextBox
    Friend WithEvents txtJdAddHqT As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtJdAddHqO As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtJdAddBj As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents butJdAddOK As System.Windows.Forms.Button
    Friend WithEvents butJdAddCancel As System.Windows.Forms.Button
    Friend WithEvents txtJdAddJdh As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
