''' <summary>
''' Shows the main form's default instance and checks its two top menus and four tab captions in
''' order. It also checks that the exit item, MenuItem4, disposes the form.
''' </summary>
Public Class MainTests
    <Fact>
    Public Sub 主窗体有两个菜单和四个选项卡()
        Dim f = 轻松工程测量系统掌上版.My.MyProject.Forms.frmMain
        f.Show()
        Application.DoEvents()
        Assert.Equal({"项目", "工具"}, f.Menu.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text).ToArray())
        Assert.Equal({"测站", "放样", "反算", "关于"}, f.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToArray())
    End Sub

    <Fact>
    Public Sub 退出关闭主窗体()
        Dim f = 轻松工程测量系统掌上版.My.MyProject.Forms.frmMain
        f.Show()
        f.MenuItem4.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub
End Class
