''' <summary>
''' Drives the block-method editor end to end. A new project gets two element rows, and frmPqxSelect
''' opens frmJmPqx. Row 1 is edited and saved, then the written files and one computed point are
''' checked.
''' </summary>
Public Class 积木法Tests
    Implements IDisposable
    Private 辅助 As New 测试辅助

    Public Sub Dispose() Implements IDisposable.Dispose
        辅助.Dispose()
    End Sub

    <Fact>
    Public Sub 修改一行只改写该行_返回后按线元计算()
        辅助.新建项目("一号路")
        Calc.openFileName = "一号路"
        File.WriteAllText(Calc.AppPath & "参数文件/一号路/平曲线参数.txt", "0,100,0,0,0,0,0" & vbCrLf & "100,200,100,0,0,0,0" & vbCrLf)
        Dim s As New frmPqxSelect
        s.Show()
        s.rbutJm.Checked = True
        s.butPqxLxOK.PerformClick()
        Dim l = 辅助.窗体(Of frmJmPqx)()
        Assert.Equal({"0,100,0,0,0,0,0", "100,200,100,0,0,0,0"}, l.lstJmpqx.Items.Cast(Of String).ToArray())
        l.MenuItem1.PerformClick()
        Assert.Equal("请先选择一个点！", 辅助.消息.Last())
        l.lstJmpqx.SelectedIndex = 1
        l.MenuItem1.PerformClick()
        Dim ed = 辅助.窗体(Of frmJmEdit)()
        Assert.Equal("100", ed.txtJmEditX.Text)
        ed.txtJmEditFwj.Text = "90"
        ' The thousands separator in "1,100" is accepted, and the file stores 1100.
        ed.txtJmEditX.Text = "1,100"
        ed.butJmEditOK.PerformClick()
        Assert.Equal("积木法" & vbCrLf & "未设置" & vbCrLf & "未设置" & vbCrLf & "未设置" & vbCrLf, File.ReadAllText(Calc.AppPath & "参数文件/一号路/其他参数.txt"))
        Assert.Equal("0,100,0,0,0,0,0" & vbCrLf & "100,200,1100,0,90,0,0" & vbCrLf, File.ReadAllText(Calc.AppPath & "参数文件/一号路/平曲线参数.txt"))
        辅助.窗体(Of frmJmPqx).MenuItem2.PerformClick()
        ' Station 150 is 50 m into row 1, which starts at X 1100 heading 90°, so X stays 1100 and
        ' Y becomes 50.
        Calc.pdqx(150, 0, 0)
        Assert.Equal(1100.0, Calc.x)
        Assert.Equal(50.0, Calc.y)
    End Sub
End Class
