' Gives each test class a fresh environment. The constructor shows the shared main form, then
' points Calc.AppPath at a new temp folder and clears the chain-break and superelevation state. A
' 50 ms UI timer closes every visible message box through its private fields, taking the next
' queued answer first. The project helpers drive the real frmNew and frmProject. Dispose closes
' the other forms and deletes the folder, and parallel runs are disabled because all of this state
' is shared.
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' 测试辅助：每个消息框一打开就记下它的文字并关闭，按钮依次取 回答 中的值，没有时取“是”或“确定”；
''' 每个测试用一个新的临时目录作 AppPath。
''' </summary>
Public Class 测试辅助
    Implements IDisposable

    Public 消息 As New List(Of String)
    Public 回答 As New Queue(Of DialogResult)
    ''' <summary>
    ''' A Forms timer ticks on the UI thread, including inside the modal loop a message box runs, so
    ''' it can close boxes that would otherwise block a PerformClick.
    ''' </summary>
    Private WithEvents 定时器 As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New()
        ' 主窗体先显示，它的 Load 设好 AppPath，之后才换成临时目录。
        主窗体.Show()
        Calc.AppPath = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString()) & "/"
        Directory.CreateDirectory(Calc.AppPath)
        ' 如同程序刚启动，还没有读过断链和超高。
        Calc.bDl = False
        Calc.ccc = 0 : Calc.cgkdi = 0
    End Sub

    Private Sub 定时器_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles 定时器.Tick
        ' The list is copied first because closing a box changes OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                消息.Add(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                Dim 按钮 As MessageBoxButtons = f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                If 回答.Count > 0 Then
                    f.DialogResult = 回答.Dequeue()
                ElseIf 按钮 = MessageBoxButtons.YesNo Or 按钮 = MessageBoxButtons.YesNoCancel Then
                    f.DialogResult = DialogResult.Yes
                Else
                    f.DialogResult = DialogResult.OK
                End If
            End If
        Next
    End Sub

    Public ReadOnly Property 主窗体 As frmMain
        Get
            Return 轻松工程测量系统掌上版.My.MyProject.Forms.frmMain
        End Get
    End Property

    ''' <summary>用 frmNew 新建项目。</summary>
    Public Sub 新建项目(ByVal 名称 As String)
        Dim f As New frmNew
        f.Show()
        f.txtNewProjectName.Text = 名称
        f.butNewProjectOK.PerformClick()
    End Sub

    ''' <summary>新建项目，写入给出的参数文件（文件名, 各行），再用 frmProject 打开。</summary>
    Public Sub 打开项目(ByVal 名称 As String, ByVal ParamArray 文件 As String()())
        新建项目(名称)
        For Each 行 In 文件
            ' Lines are joined with CrLf and end with a trailing CrLf, the layout the program's
            ' readers split on.
            File.WriteAllText(Calc.AppPath & "参数文件/" & 名称 & "/" & 行(0) & ".txt", String.Join(vbCrLf, 行.Skip(1)) & vbCrLf)
        Next
        Dim p As New frmProject
        p.Show()
        p.lstProject.SelectedItem = 名称
        p.butProjectOk.PerformClick()
        消息.Clear()
    End Sub

    ''' <summary>找到打开着的某类窗体。</summary>
    Public Function 窗体(Of T As Form)() As T
        ' Last returns the most recently opened form of that type, and it throws if none is open.
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        定时器.Dispose()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not TypeOf f Is frmMain Then f.Dispose()
        Next
        Directory.Delete(Calc.AppPath, True)
    End Sub
End Class
