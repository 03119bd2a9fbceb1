''' <summary>
''' 计算类工作：在一个小项目上按程序的按钮处理过程计算，期望值另行算出。
''' 线形：起点 K1+000 (0,0) 向北，JD1 (500,0) R300 缓和曲线 50，K1+000 到 K1+301.6 为直线；
''' 竖曲线：K1+000 高程 10，K1+500 高程 15 (R10000)，K2+000 高程 10，K1+100 设计高程 11。
''' </summary>
Public Class 计算Tests
    Implements IDisposable
    Private 辅助 As New 测试辅助
    ''' <summary>
    ''' This is the default instance shared with 辅助; field initializers run in order, so 辅助 already
    ''' exists.
    ''' </summary>
    Private 主 As frmMain = 辅助.主窗体
    ' 各测试共用的线形、竖曲线和其他参数。
    Private ReadOnly 平曲线 As String() = {"平曲线参数", "1000,0,0", "JD1,500,0,50,50,300", "700,346.410161514"}
    Private ReadOnly 竖曲线 As String() = {"竖曲线参数", "1000,10", "1500,15,10000", "2000,10"}
    Private ReadOnly 交点法线性 As String() = {"其他参数", "交点法", "线性", "未设置", "未设置"}

    ''' <summary>
    ''' Every test starts with 一号路 open; tests that open another project make it current and clear
    ''' the recorded messages.
    ''' </summary>
    Public Sub New()
        辅助.打开项目("一号路", {"导线点参数", "D1,0,100", "导2,100,200"},
                      平曲线, 竖曲线, 交点法线性)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        辅助.Dispose()
    End Sub

    <Fact>
    Public Sub 测站_后视方位角和距离()
        主.TabControl1.SelectedIndex = 0
        主.comCz.SelectedIndex = 0
        主.comHs.SelectedIndex = 1
        主.butHsCalc.PerformClick()
        ' From station (0,100) to (100,200) both deltas are 100, with X pointing north, so the
        ' azimuth is 45° and the distance is 100·√2 = 141.421.
        Assert.Equal("45度00分00秒", 主.txtHsfwj.Text)
        Assert.Equal("141.421", 主.txtHsjl.Text)
        Assert.Equal("0", 主.txtCzX.Text)
        Assert.Equal("100", 主.txtCzY.Text)
        Assert.Equal("导2", 主.comHs.Text)
    End Sub

    <Fact>
    Public Sub 角度_秒数进位到分和度()
        ' 59.7″ rounds to 60″ and carries into 1′, giving 30°01′, written as 30.01; the next case
        ' carries on into 31°.
        Assert.Equal(30.01, Calc.DMS(30 + 59.7 / 3600))
        Assert.Equal(31.0, Calc.DMS(30 + 59 / 60 + 59.8 / 3600))
        Assert.Equal(30.01, Calc.DMS_xs(30 + 59.996 / 3600))
    End Sub

    <Fact>
    Public Sub 放样_中桩和边桩_保存()
        主.TabControl1.SelectedIndex = 1
        主.comCz.SelectedIndex = 0
        主.txtFyLc.Text = "1100"
        主.cboxFy.Text = "中桩"
        主.butFyCalc.PerformClick()
        ' K1+100 is 100 m along the north-heading straight, so it is (100,0); from (0,100) that is
        ' dx 100, dy −100, giving azimuth 315°. A grade of 10→15 over 500 m is 1%, so the
        ' elevation is 11. The vertical curve, with T = 10000 × 0.02 / 2 = 100, begins only at
        ' K1+400.
        Assert.Equal({"100.000", "0.000", "315度00分00秒", "141.421", "0度00分00秒", "11"},
                     {主.txtFyX.Text, 主.txtFyY.Text, 主.txtFyfwj.Text, 主.txtFyjl.Text, 主.txtFyQxfwj.Text, 主.txtFygc.Text})
        主.butFySave.PerformClick()
        Assert.StartsWith("放样里程1100,夹角中,偏距0,方位角315度00分00秒,距离141.421,X：100.000,Y：0.000,设计高程11,切线方位角0度00分00秒,保存时间",
                          File.ReadAllText(Calc.AppPath & "保存数据/一号路放样数据.txt"))
        主.cboxFy.Text = "右边桩"
        主.txtFyPj.Text = "10"
        主.butFyCalc.PerformClick()
        ' A right offset of 10 on a north-heading line adds 10 to Y. Then dx 100 and dy −90 give
        ' 360° − atan 0.9 = 318°00′46″ and √18100 = 134.536.
        Assert.Equal({"100.000", "10.000", "318度00分46秒", "134.536"}, {主.txtFyX.Text, 主.txtFyY.Text, 主.txtFyfwj.Text, 主.txtFyjl.Text})
        主.cboxFy.Text = "左边桩"
        主.butFyCalc.PerformClick()
        ' The left stake puts the same offset on the other side.
        Assert.Equal({"100.000", "-10.000"}, {主.txtFyX.Text, 主.txtFyY.Text})
    End Sub

    <Fact>
    Public Sub 放样_里程为空或非数字时提示()
        主.TabControl1.SelectedIndex = 1
        主.txtFyLc.Text = ""
        主.butFyCalc.PerformClick()
        主.txtFyLc.Text = "K1+100"
        主.butFyCalc.PerformClick()
        主.txtFyLc.Text = "1100"
        主.cboxFy.Text = "右边桩"
        主.txtFyPj.Text = ""
        主.butFyCalc.PerformClick()
        ' Each invalid input only raises its message, and the three messages arrive in this order.
        Assert.Equal({"放样里程不能为空！", "放样里程必须为数字！", "偏距不能为空！"}, 辅助.消息.ToArray())
    End Sub

    <Fact>
    Public Sub 断链_里程换算和断链内的桩号()
        辅助.打开项目("二号路", {"断链参数", "1200,1250"},
                      平曲线, 交点法线性)
        主.TabControl1.SelectedIndex = 1
        主.txtFyLc.Text = "1300"
        主.cboxFy.Text = "中桩"
        主.butFyCalc.PerformClick()
        ' The break skips K1+200 to K1+250, so K1+300 is 250 m of continuous length.
        Assert.Equal({"250.000", "0.000"}, {主.txtFyX.Text, 主.txtFyY.Text})
        主.txtFyLc.Text = "1220"
        主.butFyCalc.PerformClick()
        ' K1+220 falls in the skipped range, so no point exists.
        Assert.Equal({"桩号不存在，请检查断链数据！"}, 辅助.消息.ToArray())
        ' 长链 K1+250→K1+230 之前还有短链 50：第二次经过的 K1+240（记作 -1240）是连续里程 1210。
        辅助.打开项目("三号路", {"断链参数", "1100,1150", "1250,1230"},
                      平曲线, 交点法线性)
        主.txtFyLc.Text = "-1240"
        主.butFyCalc.PerformClick()
        Assert.Equal({"210.000", "0.000"}, {主.txtFyX.Text, 主.txtFyY.Text})
    End Sub

    <Fact>
    Public Sub 反算_里程偏距设计高程_保存()
        主.TabControl1.SelectedIndex = 2
        主.txtFsX.Text = "100"
        主.txtFsY.Text = "5"
        主.txtFsscgc.Text = "12"
        主.butFsCalc.PerformClick()
        ' (100,5) projects to K1+100, 5 m east of a north-heading line, hence on the right.
        ' Measured 12 against design 11 is a 1 m cut.
        Assert.Equal({"K1+100.000", "右5.000米", "11.000", "挖1.000米"}, {主.txtFslc.Text, 主.txtFspj.Text, 主.txtFssjgc.Text, 主.txtTwgd.Text})
        主.butFsSave.PerformClick()
        Assert.StartsWith("X：100,Y：5,Z：12,反算里程K1+100.000,偏距右5.000米,设计高程11.000,填挖高度挖1.000米,",
                          File.ReadAllText(Calc.AppPath & "保存数据/一号路反算数据.txt"))
    End Sub

    <Fact>
    Public Sub 反算_左幅填方移桩()
        ' 无超高数据时边坡处设计高程即中桩高程 12.5，填 2.5；移桩 = 12 − 坡率 × 2.5。
        Dim 补零 = ",0,0,0,0,0,0,0,0,0"
        辅助.打开项目("三号路", 平曲线, 竖曲线, {"其他参数", "交点法", "线性", "1", "1"},
                      {"左幅填方参数", "1000,0,2,2500,0,2" & 补零}, {"右幅填方参数", "1000,0,1.5,2500,0,1.5" & 补零})
        主.TabControl1.SelectedIndex = 2
        主.txtFsX.Text = "250"
        主.txtFsY.Text = "12"
        主.txtFsscgc.Text = "10"
        主.butFsCalc.PerformClick()
        ' The right side uses slope 1.5: 12 − 1.5 × 2.5 = 8.25. The left side uses 2: 12 − 2 × 2.5
        ' = 7.
        Assert.Equal({"右12.000米", "填2.500米", "内移8.250米"}, {主.txtFspj.Text, 主.txtTwgd.Text, 主.txtFsyz.Text})
        主.txtFsY.Text = "-12"
        主.butFsCalc.PerformClick()
        Assert.Equal({"左12.000米", "填2.500米", "内移7.000米"}, {主.txtFspj.Text, 主.txtTwgd.Text, 主.txtFsyz.Text})
    End Sub

    <Fact>
    Public Sub 反算_线元起点方位角带分秒()
        ' 起点方位角 30°30′，测点在其右侧垂直于 30.3° 方向 10 米处：里程 1000 + 10·cos89.8°。
        辅助.打开项目("四号路", {"平曲线参数", "1000,1100,0,0,30.3,0,0", "1100,1200,86.163,50.754,30.3,0,0"},
                      竖曲线, {"其他参数", "积木法", "线性", "未设置", "未设置"})
        主.TabControl1.SelectedIndex = 2
        主.txtFsX.Text = "-5.0453"
        主.txtFsY.Text = "8.6340"
        主.txtFsscgc.Text = "10"
        主.butFsCalc.PerformClick()
        Assert.Equal({"K1+000.035", "右10.000米"}, {主.txtFslc.Text, 主.txtFspj.Text})
    End Sub

    <Fact>
    Public Sub 反算_测点无法反算或数据不全时提示()
        主.TabControl1.SelectedIndex = 2
        主.txtFsX.Text = "-10"
        主.txtFsY.Text = "5"
        主.txtFsscgc.Text = "10"
        主.butFsCalc.PerformClick()
        ' X −10 lies before the start at K1+000, off the alignment.
        Assert.Equal({"测点无法反算到线路上！"}, 辅助.消息.ToArray())
        辅助.打开项目("五号路", 平曲线, {"竖曲线参数", "1000,10"}, 交点法线性)
        主.txtFsX.Text = "100"
        主.butFsCalc.PerformClick()
        ' A vertical-curve file with a single row makes the calculation fail. 打开项目 cleared the
        ' earlier message, so only this one is recorded.
        Assert.Equal({"反算出错！"}, 辅助.消息.ToArray())
    End Sub

    <Fact>
    Public Sub 放样_转角大于90度的交点()
        ' R60、缓和曲线 80、转角 120°：切线长按回旋线精确积分为 150.915，K1+300 在出口直线上。
        辅助.打开项目("六号路", {"平曲线参数", "1000,0,0", "JD1,200,0,80,80,60", "100,173.205080757"},
                      交点法线性)
        Calc.pdqx(1300, 0, 0)
        Assert.Equal({101.917, 169.884}, {Calc.x, Calc.y})
    End Sub

    <Fact>
    Public Sub 放样_超高_终点桩号_中间桩号_左右坡度不同()
        ' 行车道 6 米、路肩 1 米（坡度 4%），中桩设计高程 11；右边桩 5 米加 5 × 横坡。
        Dim 宽度 = {"超高宽度参数", "1000,1300,0,7,7,1,1,7,7,1,1,4"}
        主.TabControl1.SelectedIndex = 1
        ' Each case holds the interpolation method, the superelevation rows joined by '|', the
        ' right offset and the expected elevation. The project name includes the method and
        ' offset, so every case writes its own folder. First case: 11 + 5 × 0.02 = 11.1.
        For Each 例 In {({"线性", "1000,2,2,1100,2,2", "5", "11.1"}), ({"三次", "1000,2,2,1100,2,2|1100,2,2,1200,2,2", "5", "11.1"}),
                       ({"线性", "1000,3,2,1200,2,3", "7", "11.19"})}
            ' 最后一例：两侧平均坡度相同，路肩取 4%：11 + 0.025 × 6 + 0.04 × 1。
            辅助.打开项目("七号路" & 例(0) & 例(2), 宽度, {"超高参数"}.Concat(Split(例(1), "|")).ToArray(),
                          平曲线, 竖曲线, {"其他参数", "交点法", 例(0), "未设置", "未设置"})
            主.txtFyLc.Text = "1100"
            主.cboxFy.Text = "右边桩"
            主.txtFyPj.Text = 例(2)
            主.butFyCalc.PerformClick()
            Assert.Equal(例(3), 主.txtFygc.Text)
        Next
    End Sub

    <Fact>
    Public Sub 批量放样_前进到终点后退一步_超出范围提示()
        主.txtCzX.Text = "0"
        主.txtCzY.Text = "100"
        主.MenuItem9.PerformClick()
        Dim p = 辅助.窗体(Of frmPlfy)()
        p.txtPlqd.Text = "1100" : p.txtPlzd.Text = "1140" : p.txtPlBc.Text = "20" : p.txtPlpj.Text = "5"
        ' The first press computes K1+100 with the 5 m offset.
        p.butFyNext.PerformClick()
        Assert.Contains(" 左5米 ", p.txtFyjg.Text)
        p.txtPlpj.Text = ""
        ' With the offset cleared, only centre stakes are produced; presses past K1+140 keep
        ' K1+140 and report reaching the end.
        For 次 = 1 To 5
            p.butFyNext.PerformClick()
        Next
        Assert.StartsWith("K1+140.000 中桩 ", p.txtFyjg.Text)
        Assert.DoesNotContain("左5米", p.txtFyjg.Text)
        ' Going back moves one 20 m step to K1+120: X is 120 on the north-heading line, and the
        ' elevation is 10 + 0.01 × 120 = 11.2.
        p.butPlFrort.PerformClick()
        Assert.StartsWith("K1+120.000 中桩 方位角：", p.txtFyjg.Text)
        Assert.Contains(" X：120.000 Y：0.000 切线方位角：0度00分00秒 设计高程：11.2", p.txtFyjg.Text)
        p.txtPlqd.Text = "900"
        ' A start of 900 lies before K1+000.
        p.butFyNext.PerformClick()
        Assert.Equal({"已到达终点里程！", "已到达终点里程！", "计算起点里程超出计算范围！"}, 辅助.消息.ToArray())
    End Sub

    <Fact>
    Public Sub 结构物角点_直线上四个角点()
        主.txtCzX.Text = "0"
        主.txtCzY.Text = "100"
        主.MenuItem10.PerformClick()
        Dim j = 辅助.窗体(Of frmJgwfy)()
        j.txtJfyLc.Text = "1100" : j.txtJfyKq.Text = "5" : j.txtJfyKh.Text = "5" : j.txtJfyZz.Text = "3" : j.txtJfyZy.Text = "3"
        j.butJfyCalc.PerformClick()
        Dim 行 = Split(j.txtJfyJg.Text, vbNewLine)
        ' The left-front corner is 5 m ahead and 3 m left of K1+100, giving (105,−3). From
        ' (0,100), dx 105 and dy −103 yield 315°33′03″ and √21634 = 147.085.
        Assert.Equal("左前点  方位角：315度33分03秒  距离：147.085  X坐标：105.000  Y坐标：-3.000", 行(0))
        Assert.EndsWith("X坐标：105.000  Y坐标：3.000", 行(1))
        Assert.EndsWith("X坐标：95.000  Y坐标：-3.000", 行(2))
        Assert.EndsWith("X坐标：95.000  Y坐标：3.000", 行(3))
    End Sub

    <Fact>
    Public Sub 后方交会_测站坐标_返回交给测站()
        主.txtCzX.Text = ""
        主.MenuItem6.PerformClick()
        Dim h = 辅助.窗体(Of frmHfjh)()
        h.CheHfjh.Checked = True
        h.txtCdox.Text = "0" : h.txtCdoy.Text = "0" : h.txtCdtx.Text = "100" : h.txtCdty.Text = "0"
        h.txtHjjlo.Text = "60" : h.txtHjjlt.Text = "80"
        h.butHjjs.PerformClick()
        ' With a base of 100 and distances 60 and 80: X = (60² − 80² + 100²) / 200 = 36, and Y =
        ' √(60² − 36²) = 48.
        Assert.Equal({"36.000", "48.000"}, {h.txtHjjgx.Text, h.txtHjjgy.Text})
        ' 之后一次无法交会，返回时不把它的结果交给测站。
        h.txtHjjlo.Text = "10" : h.txtHjjlt.Text = "10"
        ' 10 + 10 is less than the 100 m base, so the two circles do not meet.
        h.butHjjs.PerformClick()
        h.butHjBack.PerformClick()
        Assert.Equal("", 主.txtCzX.Text)
        ' 逆时针：X = 60 × 0.725，Y = −60 × sin(acos 0.725)，同样修约到三位小数。
        主.MenuItem6.PerformClick()
        h = 辅助.窗体(Of frmHfjh)()
        h.CheHfjh.Checked = True
        h.txtCdox.Text = "0" : h.txtCdoy.Text = "0" : h.txtCdtx.Text = "100" : h.txtCdty.Text = "0"
        h.txtHjjlo.Text = "60" : h.txtHjjlt.Text = "70"
        h.rbutNsz.Checked = True
        h.butHjjs.PerformClick()
        h.butHjBack.PerformClick()
        ' 0.725 is (60² − 70² + 100²) / (2 × 60 × 100), and Y = −√(3600 − 43.5²) = −41.325.
        Assert.Equal({"43.5", "-41.325"}, {主.txtCzX.Text, 主.txtCzY.Text})
    End Sub

    <Fact>
    Public Sub 坐标正算()
        主.txtCzX.Text = "0"
        主.txtCzY.Text = "100"
        主.MenuItem7.PerformClick()
        Dim z = 辅助.窗体(Of frmZbzs)()
        z.txtZbzsjj.Text = "45" : z.txtZbzsjl.Text = "10"
        z.butZbzsCalc.PerformClick()
        ' A 45° bearing for 10 m adds 10 × cos 45° = 7.071 to both X and Y of (0,100).
        Assert.Equal({"7.071", "107.071"}, {z.txtZbzsx.Text, z.txtZbzsy.Text})
    End Sub

    <Fact>
    Public Sub 桥台锥坡_测点离坡面的横向和里程方向距离()
        主.MenuItem8.PerformClick()
        Dim zp = 辅助.窗体(Of frmZp)()
        zp.txtPdlc.Text = "1100" : zp.txtPdgc.Text = "20" : zp.txtJzkd.Text = "5" : zp.txtZpsc.Text = "1.5" : zp.txtZpsd.Text = "1"
        zp.butZpNext.PerformClick()
        Dim f = 辅助.窗体(Of frmZpfy)()
        f.txtZpx.Text = "101" : f.txtZpy.Text = "6" : f.txtZpz.Text = "18"
        f.butZpfyCalc.PerformClick()
        Assert.Equal({"外移2米", "里程增大0.323米"}, {f.txtZpjgcz.Text, f.txtZpjgdz.Text})
        ' 线路向南：测点与后方 50 米的参考点 Y 相同，仍按方向投影，在线上 K1+080。
        辅助.打开项目("八号路", {"平曲线参数", "1000,1200,0,0,180,0,0"}, 竖曲线, {"其他参数", "积木法", "线性", "未设置", "未设置"})
        ' frmZp stays open across the project change and is pressed again, so a new frmZpfy opens.
        zp.butZpNext.PerformClick()
        f = 辅助.窗体(Of frmZpfy)()
        f.txtZpx.Text = "-80" : f.txtZpy.Text = "0" : f.txtZpz.Text = "18"
        f.butZpfyCalc.PerformClick()
        Assert.Equal({"外移8米", "里程增大20米"}, {f.txtZpjgcz.Text, f.txtZpjgdz.Text})
    End Sub
End Class
