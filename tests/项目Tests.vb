''' <summary>
''' Exercises project creation and the horizontal and vertical alignment editors by clicking through
''' real forms, then checks list contents, files written under Calc.AppPath and the results of
''' Calc's calculations. Each test gets a fresh 测试辅助, which creates or opens projects, hands back
''' forms that are open, records the prompts that were shown in 消息, and supplies queued answers from
''' 回答 for yes/no prompts. Some tests reach a project through the edit menu and the data selection
''' forms. Others set Calc.openFileName directly and show the editor form themselves.
''' </summary>
Public Class 项目Tests
    Implements IDisposable
    ''' <summary>
    ''' xUnit builds a new instance for each test and calls Dispose afterwards, so each test starts
    ''' with its own helper and message log.
    ''' </summary>
    Private 辅助 As New 测试辅助

    Public Sub Dispose() Implements IDisposable.Dispose
        辅助.Dispose()
    End Sub

    <Fact>
    Public Sub 新建的项目在打开项目中列出()
        辅助.新建项目("一号路")
        辅助.新建项目("二号路")
        辅助.新建项目("三/号路")
        辅助.新建项目("..\四号路")
        Dim p As New frmProject
        p.Show()
        ' Only the two valid names are listed, because names with "/" or "..\" were rejected
        ' rather than created.
        Assert.Equal({"一号路", "二号路"}, p.lstProject.Items.Cast(Of String).ToArray())
        ' One message per 新建项目 call, in call order, so the two rejections show up as the third and
        ' fourth entries.
        Assert.Equal({"新建项目成功！", "新建项目成功！", "项目名称含有不能用于文件夹名的字符！", "项目名称含有不能用于文件夹名的字符！"}, 辅助.消息.ToArray())
        ' Checks that the "..\" name did not create a folder beside the parameter folder.
        Assert.False(Directory.Exists(Calc.AppPath & "四号路"))
    End Sub

    <Fact>
    Public Sub 新建项目和编辑项目菜单打开各自窗体()
        辅助.主窗体.MenuItem12.PerformClick()
        辅助.窗体(Of frmNew)()
        辅助.主窗体.MenuItem13.PerformClick()
        辅助.窗体(Of frmEdit)()
    End Sub

    <Fact>
    Public Sub 编辑项目经数据选择到该项目的曲线列表()
        辅助.新建项目("一号路")
        辅助.新建项目("二号路")
        ' Start line is station,x,y and end line is x,y, the same layout the intersection editor
        ' writes in the next test.
        File.WriteAllText(Calc.AppPath & "参数文件/二号路/平曲线参数.txt", "1000,0,0" & vbCrLf & "700,346.41" & vbCrLf)
        File.WriteAllText(Calc.AppPath & "参数文件/二号路/竖曲线参数.txt", "1000,10" & vbCrLf & "1900,19" & vbCrLf)
        ' Runs the menu, project, data-type chain once for each curve type, so choosing the
        ' intersection method happens inside the first pass.
        For Each 平曲线 In {True, False}
            辅助.主窗体.MenuItem13.PerformClick()
            Dim ed = 辅助.窗体(Of frmEdit)()
            ed.lstProject.SelectedItem = "二号路"
            ed.butOk.PerformClick()
            Dim ds = 辅助.窗体(Of frmDataSelect)()
            If 平曲线 Then ds.rbutDataPqx.Checked = True Else ds.rbutDataSqx.Checked = True
            ds.butDataNext.PerformClick()
            If 平曲线 Then
                Dim s = 辅助.窗体(Of frmPqxSelect)()
                s.rbutJd.Checked = True
                s.butPqxLxOK.PerformClick()
                Assert.Equal({"1000,0,0", "700,346.41"}, 辅助.窗体(Of frmJdPqx).lstJdpqx.Items.Cast(Of String).ToArray())
            Else
                Assert.Equal({"1000,10", "1900,19"}, 辅助.窗体(Of frmSqx).lstSqx.Items.Cast(Of String).ToArray())
            End If
        Next
        ' The chosen horizontal method is stored as the first value of 其他参数.txt.
        Assert.Equal("交点法", Calc.getTxt(Calc.AppPath & "参数文件/二号路/其他参数.txt", 0))
    End Sub

    <Fact>
    Public Sub 交点法的起点交点终点读回为线形()
        辅助.新建项目("一号路")
        Calc.openFileName = "一号路"
        Dim s As New frmPqxSelect
        s.Show()
        s.rbutJd.Checked = True
        s.butPqxLxOK.PerformClick()
        辅助.窗体(Of frmJdPqx).MenuItem7.PerformClick()
        Assert.Equal("请先添加起点！", 辅助.消息.Last())
        辅助.窗体(Of frmJdPqx).MenuItem6.PerformClick()
        Dim q = 辅助.窗体(Of frmJdQdAdd)
        q.txtJdQdLc.Text = "1000" : q.txtJdQdX.Text = "0" : q.txtJdQdY.Text = "0"
        q.butJdQdOK.PerformClick()
        Dim j = 辅助.窗体(Of frmNewJD)
        j.txtJdAddJdh.Text = "JD1" : j.txtJdAddX.Text = "500" : j.txtJdAddY.Text = "0"
        j.txtJdAddHqO.Text = "50" : j.txtJdAddHqT.Text = "50" : j.txtJdAddBj.Text = "300"
        辅助.回答.Enqueue(DialogResult.No)
        j.butJdAddOK.PerformClick()
        Dim z = 辅助.窗体(Of frmJdZdAdd)
        z.txtJdZdX.Text = "700" : z.txtJdZdY.Text = "346.410161514"
        z.butJdZdOK.PerformClick()
        Assert.Equal("1000,0,0" & vbCrLf & "JD1,500,0,50,50,300" & vbCrLf & "700,346.410161514" & vbCrLf,
                     File.ReadAllText(Calc.AppPath & "参数文件/一号路/平曲线参数.txt"))
        辅助.窗体(Of frmJdPqx).MenuItem5.PerformClick()
        ' Computes the coordinates at station 1800 from the alignment that was just written and
        ' saved.
        Calc.pdqx(1800, 0, 0)
        Assert.Equal(666.32, Calc.x)
        Assert.Equal(288.075, Calc.y)
    End Sub

    <Fact>
    Public Sub 交点法删除交点后列表与文件一致()
        辅助.新建项目("一号路")
        Calc.openFileName = "一号路"
        File.WriteAllText(Calc.AppPath & "参数文件/一号路/平曲线参数.txt", "1000,0,0" & vbCrLf & "JD1,500,0,50,50,300" & vbCrLf & "JD2,600,100,0,0,200" & vbCrLf & "700,346.41" & vbCrLf)
        Dim l As New frmJdPqx
        l.Show()
        l.lstJdpqx.SelectedIndex = 1
        l.MenuItem3.PerformClick()
        Assert.Equal({"1000,0,0", "JD2,600,100,0,0,200", "700,346.41"}, l.lstJdpqx.Items.Cast(Of String).ToArray())
        l.lstJdpqx.SelectedIndex = 0
        l.MenuItem3.PerformClick()
        ' Skip(1) drops the creation message. Deleting JD1 asked for confirmation, but selecting
        ' the start point gives only the refusal.
        Assert.Equal({"确认删除当前交点吗？", "起点不能删除，只能修改！"}, 辅助.消息.Skip(1).ToArray())
    End Sub

    <Fact>
    Public Sub 交点法修改交点_交点号不含逗号_数值按值写入()
        辅助.新建项目("一号路")
        Calc.openFileName = "一号路"
        File.WriteAllText(Calc.AppPath & "参数文件/一号路/平曲线参数.txt", "1000,0,0" & vbCrLf & "JD1,500,0,50,50,300" & vbCrLf & "700,346.41" & vbCrLf)
        Dim l As New frmJdPqx
        l.Show()
        l.lstJdpqx.SelectedIndex = 1
        l.MenuItem2.PerformClick()
        Dim ed = 辅助.窗体(Of frmJdEdit)()
        ' A comma here would split the stored line into extra fields, so the edit is refused.
        ed.txtJdEditJdh.Text = "JD,1"
        ed.butJdEditOK.PerformClick()
        Assert.Equal("交点号不能含有逗号！", 辅助.消息.Last())
        ed.txtJdEditJdh.Text = "JD1"
        ' "1,500" is parsed as the number 1500 and saved in that form, not as text that holds a
        ' comma.
        ed.txtJdEditX.Text = "1,500"
        ed.butJdEditOK.PerformClick()
        Assert.Equal("1000,0,0" & vbCrLf & "JD1,1500,0,50,50,300" & vbCrLf & "700,346.41" & vbCrLf, File.ReadAllText(Calc.AppPath & "参数文件/一号路/平曲线参数.txt"))
    End Sub

    <Fact>
    Public Sub 竖曲线起点变坡点终点按顺序写入()
        辅助.新建项目("一号路")
        Calc.openFileName = "一号路"
        Dim l As New frmSqx
        l.Show()
        l.MenuItem7.PerformClick()
        Assert.Equal("请先添加起点！", 辅助.消息.Last())
        l.MenuItem6.PerformClick()
        Dim q = 辅助.窗体(Of frmSqxQdAdd)()
        q.txtQdlc.Text = "1000" : q.txtQdgc.Text = "10"
        辅助.回答.Enqueue(DialogResult.No)
        q.butOk.PerformClick()
        辅助.窗体(Of frmSqx).MenuItem6.PerformClick()
        Dim a = 辅助.窗体(Of frmSqxAdd)()
        a.txtSqxLcAdd.Text = "1500" : a.txtSqxGcAdd.Text = "15" : a.txtSqxBjAdd.Text = "10000"
        辅助.回答.Enqueue(DialogResult.No)
        a.butSqxAddOk.PerformClick()
        Dim z = 辅助.窗体(Of frmSqxZdAdd)()
        z.txtZdlc.Text = "2000" : z.txtZdgc.Text = "10"
        z.butOk.PerformClick()
        Assert.Equal({"1000,10", "1500,15,10000", "2000,10"}, 辅助.窗体(Of frmSqx).lstSqx.Items.Cast(Of String).ToArray())
        辅助.窗体(Of frmSqx).MenuItem5.PerformClick()
        ' Grades are (15-10)/500=+1% and (10-15)/500=-1%, so the tangent length is
        ' 10000×0.02/2=100 and the curve runs from 1400 to 1600. Station 1100 lies on the first
        ' tangent, giving 10+100×1%=11.
        Assert.Equal(11.0, Calc.jsgc(1100, 0))
    End Sub

    <Fact>
    Public Sub 无法交会时只提示不给结果()
        辅助.打开项目("一号路")
        Dim h As New frmHfjh
        h.Show()
        h.CheHfjh.Checked = True
        ' The points are 100 apart, but the two distances add up to only 20, so the circles cannot
        ' meet.
        h.txtCdox.Text = "0" : h.txtCdoy.Text = "0" : h.txtCdtx.Text = "100" : h.txtCdty.Text = "0"
        h.txtHjjlo.Text = "10" : h.txtHjjlt.Text = "10"
        h.butHjjs.PerformClick()
        Assert.Equal({"输入的数据无法交会！"}, 辅助.消息.ToArray())
        ' No result is written when intersection fails, only the warning.
        Assert.Equal("", h.txtHjjgx.Text)
    End Sub
End Class
