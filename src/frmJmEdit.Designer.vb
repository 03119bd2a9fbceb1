Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJmEdit
    Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub
    '窗体重写 dispose 以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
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
        Me.butJmEditCancel = New System.Windows.Forms.Button
        Me.butJmEditOK = New System.Windows.Forms.Button
        Me.txtJmEditZdr = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtJmEditQdr = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtJmEditY = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtJmEditX = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtJmEditFwj = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtJmEditZdlc = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtJmEditQdlc = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'butJmEditCancel
        '
        Me.butJmEditCancel.Location = New System.Drawing.Point(135, 164)
        Me.butJmEditCancel.Name = "butJmEditCancel"
        Me.butJmEditCancel.Size = New System.Drawing.Size(72, 20)
        Me.butJmEditCancel.TabIndex = 38
        Me.butJmEditCancel.Text = "取　消"
        '
        'butJmEditOK
        '
        Me.butJmEditOK.Location = New System.Drawing.Point(33, 164)
        Me.butJmEditOK.Name = "butJmEditOK"
        Me.butJmEditOK.Size = New System.Drawing.Size(72, 20)
        Me.butJmEditOK.TabIndex = 37
        Me.butJmEditOK.Text = "确　定"
        '
        'txtJmEditZdr
        '
        Me.txtJmEditZdr.Location = New System.Drawing.Point(110, 134)
        Me.txtJmEditZdr.Name = "txtJmEditZdr"
        Me.txtJmEditZdr.Size = New System.Drawing.Size(112, 21)
        Me.txtJmEditZdr.TabIndex = 34
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(18, 137)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 20)
        Me.Label7.Text = "终点半径"
        '
        'txtJmEditQdr
        '
        Me.txtJmEditQdr.Location = New System.Drawing.Point(110, 112)
        Me.txtJmEditQdr.Name = "txtJmEditQdr"
        Me.txtJmEditQdr.Size = New System.Drawing.Size(112, 21)
        Me.txtJmEditQdr.TabIndex = 33
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(18, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 20)
        Me.Label6.Text = "起点半径"
        '
        'txtJmEditY
        '
        Me.txtJmEditY.Location = New System.Drawing.Point(110, 68)
        Me.txtJmEditY.Name = "txtJmEditY"
        Me.txtJmEditY.Size = New System.Drawing.Size(112, 21)
        Me.txtJmEditY.TabIndex = 32
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(18, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 20)
        Me.Label5.Text = "起点Y坐标"
        '
        'txtJmEditX
        '
        Me.txtJmEditX.Location = New System.Drawing.Point(110, 46)
        Me.txtJmEditX.Name = "txtJmEditX"
        Me.txtJmEditX.Size = New System.Drawing.Size(112, 21)
        Me.txtJmEditX.TabIndex = 31
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(18, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 20)
        Me.Label4.Text = "起点X坐标"
        '
        'txtJmEditFwj
        '
        Me.txtJmEditFwj.Location = New System.Drawing.Point(110, 90)
        Me.txtJmEditFwj.Name = "txtJmEditFwj"
        Me.txtJmEditFwj.Size = New System.Drawing.Size(112, 21)
        Me.txtJmEditFwj.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(18, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 20)
        Me.Label3.Text = "起点方位角"
        '
        'txtJmEditZdlc
        '
        Me.txtJmEditZdlc.Location = New System.Drawing.Point(110, 24)
        Me.txtJmEditZdlc.Name = "txtJmEditZdlc"
        Me.txtJmEditZdlc.Size = New System.Drawing.Size(112, 21)
        Me.txtJmEditZdlc.TabIndex = 29
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(18, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.Text = "线元终点里程"
        '
        'txtJmEditQdlc
        '
        Me.txtJmEditQdlc.Location = New System.Drawing.Point(110, 2)
        Me.txtJmEditQdlc.Name = "txtJmEditQdlc"
        Me.txtJmEditQdlc.Size = New System.Drawing.Size(112, 21)
        Me.txtJmEditQdlc.TabIndex = 28
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(18, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 20)
        Me.Label1.Text = "线元起点里程"
        '
        'frmJmEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.butJmEditCancel)
        Me.Controls.Add(Me.butJmEditOK)
        Me.Controls.Add(Me.txtJmEditZdr)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtJmEditQdr)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtJmEditY)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtJmEditX)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtJmEditFwj)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtJmEditZdlc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtJmEditQdlc)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmJmEdit"
        Me.Text = "修改"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents butJmEditCancel As System.Windows.Forms.Button
    Friend WithEvents butJmEditOK As System.Windows.Forms.Button
    Friend WithEvents txtJmEditZdr As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtJmEditQdr As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtJmEditY As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtJmEditX As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtJmEditFwj As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtJmEditZdlc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtJmEditQdlc As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
#End Region
End Class
