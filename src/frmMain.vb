' Main form of a road setting-out tool; its menu items open the other tool forms. Three panels
' share the station coordinate inputs. The backsight panel turns a station and a backsight point
' into an azimuth and distance. The stakeout panel turns a chainage, offset and angle into a call
' to pdqx, after adjusting the chainage for chain breaks. The inverse panel passes a measured
' point to jsfs. Each Calc button enables its Save button, which appends one line to a text file
' and disables itself again after a successful write.
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Public Class frmMain

    ''' <summary>
    ''' Each menu handler creates a new form instance and shows it modelessly, so repeated clicks
    ''' open separate copies side by side.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click

        Dim frmX As New frmZp
        frmX.Show()

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        Dim frmX As New frmProject
        frmX.Show()

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click

        ' Disposing closes and releases the main form rather than only hiding it.
        Me.Dispose()

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click

        Dim frmX As New frmHfjh
        frmX.Show()

    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click

        Dim frmX As New frmZbzs
        frmX.Show()

    End Sub

    ''' <summary>
    ''' Each of the four coordinates comes from its text box when that box is not blank, otherwise
    ''' from the list entry (dxdX/dxdY at the combo's SelectedIndex). A blank box with an empty list
    ''' exits without any message. tag2 and tag stay True only when no station or backsight box was
    ''' typed, so only a fully list-chosen point is written back into the boxes.
    ''' </summary>
    Private Sub butHsCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butHsCalc.Click

        Dim czx, czy, hsx, hsy As Double
        Dim tag As Boolean = True     '记录后视坐标是否在列表选择
        Dim tag2 As Boolean = True    '记录测站坐标是否在列表选择

        If txtCzX.Text.Trim <> "" Then

            If Not IsNumeric(txtCzX.Text.Trim) Then
                MsgBox("测站X坐标必须为数字！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If
            ' The Double takes the trimmed-or-untrimmed text through implicit conversion, which
            ' IsNumeric has already vetted.
            czx = txtCzX.Text
            tag2 = False
        Else

            If comCz.Text = "" Then   '如果不输入测站坐标，列表必须选择
                Exit Sub
            Else
                czx = dxdX(comCz.SelectedIndex)
            End If

        End If

        If txtCzY.Text.Trim <> "" Then

            If Not IsNumeric(txtCzY.Text.Trim) Then
                MsgBox("测站Y坐标必须为数字！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If
            czy = txtCzY.Text
            tag2 = False
        Else

            If comCz.Text = "" Then   '如果不输入测站坐标，列表必须选择
                Exit Sub
            Else
                czy = dxdY(comCz.SelectedIndex)
            End If

        End If

        If txtHsX.Text.Trim <> "" Then

            If Not IsNumeric(txtHsX.Text.Trim) Then
                MsgBox("后视X坐标必须为数字！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If
            hsx = txtHsX.Text
            tag = False
        Else

            If comHs.Text = "" Then   '如果不输入后视坐标，列表必须选择
                Exit Sub
            Else
                hsx = dxdX(comHs.SelectedIndex)
            End If

        End If

        If txtHsY.Text.Trim <> "" Then

            If Not IsNumeric(txtHsY.Text.Trim) Then
                MsgBox("后视Y坐标必须为数字！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If
            hsy = txtHsY.Text
            tag = False
        Else

            If comHs.Text = "" Then   '如果不输入后视坐标，列表必须选择
                Exit Sub
            Else
                hsy = dxdY(comHs.SelectedIndex)
            End If

        End If

        ' cx and cy are the backsight's offset from the station; station (100, 200) and backsight
        ' (150, 250) give cx = 50, cy = 50.
        cx = hsx - czx
        cy = hsy - czy

        ' A zero offset has no direction, so identical points are rejected before clacJD and
        ' clacJL are called.
        If cx = 0 And cy = 0 Then
            MsgBox("测站点和后视点坐标不能相同！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        Else

            ' jl feeds the distance box through intXS, and clacJD's result is shown through
            ' chinaDMS in the azimuth box.
            jl = clacJL(cx, cy)
            txtHsfwj.Text = chinaDMS(clacJD(cx, cy))
            txtHsjl.Text = intXS(jl)

            ' If only one station coordinate was typed, tag2 is already False and neither box is
            ' refilled.
            If tag2 = True Then      '计算后自动显示测站坐标并填入文本
                txtCzX.Text = czx.ToString
                txtCzY.Text = czy.ToString
            End If
            If tag = True Then      '计算后自动显示后视坐标并填入文本
                txtHsX.Text = hsx.ToString
                txtHsY.Text = hsy.ToString
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads chainage, offset and angle, maps the chainage onto the continuous line through the
    ''' break tables, sets the station coordinates xi and yi, then calls pdqx with the angle passed
    ''' through DEG.
    ''' </summary>
    Private Sub butFyCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFyCalc.Click

        Dim jd, pj, Lc As Double

        If txtFyLc.Text.Trim = "" Then
            MsgBox("放样里程不能为空！", MsgBoxStyle.OkOnly, "注意")
            Exit Sub
        End If

        If Not IsNumeric(txtFyLc.Text.Trim) Then
            MsgBox("放样里程必须为数字！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        Else
            Lc = txtFyLc.Text.Trim

        End If

        ' An offset is demanded for every case except a "中桩" stake with skew unchecked, where it
        ' is later forced to 0.
        If cboxFy.Text <> "中桩" Or cheFyjd.Checked = True Then
            If txtFyPj.Text.Trim = "" Then
                MsgBox("偏距不能为空！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If
            If Not IsNumeric(txtFyPj.Text.Trim) Then
                MsgBox("偏距必须为数字！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            Else
                pj = txtFyPj.Text.Trim

            End If
        End If

        ' A skewed stake uses the typed angle; otherwise "左边桩" maps to 270, "右边桩" to 90 and "中桩"
        ' to 0 with zero offset. Any other text leaves jd at its default of 0.
        If cheFyjd.Checked = True Then   '斜交
            If txtXjjd.Text.Trim = "" Then
                MsgBox("斜交角度不能为空！", MsgBoxStyle.OkOnly, "注意")
                Exit Sub
            Else
                If Not IsNumeric(txtXjjd.Text.Trim) Then
                    MsgBox("斜交角度必须为数字！", MsgBoxStyle.OkOnly, "提示")
                    Exit Sub
                Else
                    jd = txtXjjd.Text.Trim

                End If

            End If

        Else      '非斜交
            If cboxFy.Text.Trim = "中桩" Then
                jd = 0
                pj = 0
            ElseIf cboxFy.Text.Trim = "左边桩" Then
                jd = 270
            ElseIf cboxFy.Text.Trim = "右边桩" Then
                jd = 90
            End If

        End If   '计算夹角

        Dim i As Integer   '循环变量
        ' Breaks are checked only when bDl is True, and i runs from 0 up to ddd inclusive.
        Dim dl As Double = Math.Abs(Lc)   '绝对里程值
        If bDl = True Then
            For i = 0 To ddd
                ' A chainage strictly inside a break's dlq–dlz span does not exist on the line, so
                ' the calculation stops there.
                If dl > dlq(i) And dl < dlz(i) Then
                    MsgBox("桩号不存在，请检查断链数据！", MsgBoxStyle.OkOnly, "注意")
                    Exit Sub
                End If
                ' Each matching break's dlc is subtracted in turn, and later breaks compare
                ' against the already reduced value, so table order matters. Example: dlq = 1000,
                ' dlz = 1050, dlc = 50 and chainage 1200 is outside the gap; 1200 >= 1050 with dlc
                ' > 0 gives dl = 1150.
                If (dl >= dlz(i) And dlc(i) > 0) Or (dl > dlq(i) And dlc(i) < 0) Then
                    dl = dl - dlc(i)
                End If
            Next
            ' A negative chainage lies on the second pass over a break that steps back, so the
            ' break whose dlz to dlq holds it is subtracted too. The first loop has already
            ' taken off every break before it.
            If Lc < 0 Then
                For i = 0 To ddd
                    If dl >= dlz(i) And dl <= dlq(i) Then
                        dl = dl - dlc(i)
                    End If
                Next
            End If
        End If

        ' Typed station coordinates win over the list. They are written into xi and yi as shared
        ' variables rather than passed to pdqx.
        If txtCzX.Text.Trim <> "" Then      '测站坐标

            If Not IsNumeric(txtCzX.Text.Trim) Then
                MsgBox("测站X坐标必须为数字！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If
            xi = txtCzX.Text

        Else

            ' A station with neither typed nor chosen coordinates falls back to 0.
            If comCz.SelectedIndex >= 0 Then
                xi = dxdX(comCz.SelectedIndex)
            Else
                xi = 0
            End If

        End If

        If txtCzY.Text.Trim <> "" Then

            If Not IsNumeric(txtCzY.Text.Trim) Then
                MsgBox("测站Y坐标必须为数字！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If
            yi = txtCzY.Text

        Else

            If comCz.SelectedIndex >= 0 Then
                yi = dxdY(comCz.SelectedIndex)
            Else
                yi = 0
            End If

        End If

        ' qxjg is reset to False before each pdqx call.
        qxjg = False
        pdqx(dl, DEG(jd), pj)

        ' Save is enabled only here, after a calculation has passed all input checks.
        butFySave.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes the shown stakeout results as one comma-separated line. Values are read back from the
    ''' result boxes rather than recomputed, so the line reflects whatever those boxes hold when
    ''' Save is pressed.
    ''' </summary>
    Private Sub butFySave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFySave.Click

        Dim fwj, jl, jd, Lc, pj, qxfwj, sj, xi, yi As String

        ' The angle is stored as text. A skewed stake keeps the typed number, while a normal stake
        ' stores the side label "中", "左" or "右".
        jd = 0   '夹角默认为“0”
        If txtFyLc.Text.Trim = "" Then
            MsgBox("放样里程不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If

        Lc = txtFyLc.Text.Trim

        '夹角
        If cheFyjd.Checked = True Then
            If txtXjjd.Text.Trim <> "" Then
                jd = txtXjjd.Text.Trim
            Else
                jd = 0
            End If
        Else    '非斜交
            If cboxFy.Text.Trim = "中桩" Then
                jd = "中"
                pj = 0
            ElseIf cboxFy.Text.Trim = "左边桩" Then
                jd = "左"
            ElseIf cboxFy.Text.Trim = "右边桩" Then
                jd = "右"
            End If
        End If   '计算夹角

        '偏距
        If txtFyPj.Text.Trim <> "" Then
            ' This offset block runs after the angle block, so for a centre stake a non-empty
            ' offset box replaces the 0 set there.
            pj = txtFyPj.Text.Trim
        Else
            pj = 0
        End If   '计算偏距

        fwj = txtFyfwj.Text.Trim
        jl = txtFyjl.Text.Trim

        xi = txtFyX.Text.Trim
        yi = txtFyY.Text.Trim
        qxfwj = txtFyQxfwj.Text.Trim

        '设计高程
        If txtFygc.Text.Trim <> "" Then
            sj = txtFygc.Text.Trim
        Else
            sj = 0
        End If

        '系统时间
        Dim DT As Date           '定义一个时间变量DT
        DT = System.DateTime.Now '取系统当前时间
        Dim sjsj As String      '保存时间字符窜
        ' Parts are joined without zero padding; 9:05:07 becomes "9时5分7秒".
        sjsj = DT.Year & "年" & DT.Month & "月" & DT.Day & _
               "日" & DT.Hour & "时" & DT.Minute & "分" & _
               DT.Second & "秒"

        '判断输入是否为数值
        If IsNumeric(Lc) And IsNumeric(pj) Then

            Cursor.Current = Cursors.WaitCursor

            Try     '保存数据

                ' The file name is AppPath & "保存数据\" & openFileName & "放样数据.txt". An existing file
                ' is opened for appending in the system default encoding.
                If File.Exists(AppPath & "保存数据\" & openFileName & "放样数据" & ".txt") Then
                    Dim sr As StreamWriter = New StreamWriter _
                            (AppPath & "保存数据\" & openFileName & "放样数据" & ".txt", True, System.Text.Encoding.Default)
                    Try
                        sr.WriteLine("放样里程" & Lc & ",夹角" & jd & ",偏距" & pj & _
                                     ",方位角" & fwj & ",距离" & jl & ",X：" & xi & ",Y：" & _
                                     yi & ",设计高程" & sj & ",切线方位角" & qxfwj & ",保存时间" & sjsj)
                    Finally
                        ' Closing in Finally flushes the line and releases the file even if
                        ' WriteLine throws.
                        sr.Close()
                    End Try
                Else
                    ' For a new file, CreateDirectory (which does nothing if the folder exists)
                    ' runs first, and an empty file is created and closed. The file is then
                    ' reopened for appending just as in the other branch.
                    Directory.CreateDirectory(AppPath & "保存数据")
                    Dim fs As FileStream = New FileStream(AppPath & "保存数据\" & openFileName & "放样数据" & ".txt", FileMode.Create)
                    fs.Close()
                    Dim sr As StreamWriter = New StreamWriter _
                        (AppPath & "保存数据\" & openFileName & "放样数据" & ".txt", True, System.Text.Encoding.Default)
                    Try
                        sr.WriteLine("放样里程" & Lc & ",夹角" & jd & ",偏距" & pj & _
                                     ",方位角" & fwj & ",距离" & jl & ",X：" & xi & ",Y：" & _
                                     yi & ",设计高程" & sj & ",切线方位角" & qxfwj & ",保存时间" & sjsj)
                    Finally
                        sr.Close()
                    End Try
                End If
            Catch ex As Exception
                ' Any exception from the file work ends the save with a message, leaving Save
                ' enabled so it can be retried.
                MsgBox("保存数据出错！", MsgBoxStyle.OkOnly, "错误")
                Exit Sub
            End Try

            Cursor.Current = Cursors.Default   '返回默认状态
            MsgBox("保存成功。", MsgBoxStyle.OkOnly, "提示")
            butFySave.Enabled = False
        Else
            MsgBox("参数应为数字！", MsgBoxStyle.OkOnly, "提示")
        End If

    End Sub

    ''' <summary>
    ''' X and Y are required and elevation defaults to 0. They are stored in fx, fy and cgc before
    ''' jsfs is called with the first entries of slc, sn, sx and sy; sn(0) is passed twice, once
    ''' through DEG.
    ''' </summary>
    Private Sub butFsCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFsCalc.Click

        '判断输入正确性

        If txtFsX.Text.Trim = "" Then
            MsgBox("测点X坐标不能为空！", MsgBoxStyle.OkOnly, "注意")
            Exit Sub
        Else        '测点X坐标
            If Not IsNumeric(txtFsX.Text.Trim) Then
                MsgBox("测点X坐标必须为数字！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            Else
                fx = txtFsX.Text.Trim
            End If
        End If

        If txtFsY.Text.Trim = "" Then
            MsgBox("测点Y坐标不能为空！", MsgBoxStyle.OkOnly, "注意")
            Exit Sub
        Else        '测点Y坐标

            If Not IsNumeric(txtFsY.Text.Trim) Then
                MsgBox("测点Y坐标必须为数字！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            Else
                fy = txtFsY.Text.Trim
            End If
        End If

        If txtFsscgc.Text.Trim = "" Then  '测点高程
            cgc = 0
        Else
            If Not IsNumeric(txtFsscgc.Text.Trim) Then
                MsgBox("高程必须为数字！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            Else
                cgc = txtFsscgc.Text.Trim
            End If
        End If

        jsfs(slc(0), DEG(sn(0)), sx(0), sy(0), sn(0))

        butFsSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Blank fields are saved as 0, but only X, Y and Z must be numeric; the other fields are
    ''' written as shown in their boxes.
    ''' </summary>
    Private Sub butFsSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFsSave.Click

        Dim X, Y, Z, lc, pj, tw, yz, sj As String

        '测点X坐标
        If txtFsX.Text.Trim <> "" Then
            X = txtFsX.Text.Trim
        Else
            X = 0
        End If

        '测点Y坐标
        If txtFsY.Text.Trim <> "" Then
            Y = txtFsY.Text.Trim
        Else
            Y = 0
        End If

        '测点高程
        If txtFsscgc.Text.Trim <> "" Then
            Z = txtFsscgc.Text.Trim
        Else
            Z = 0
        End If

        '反算里程
        If txtFslc.Text.Trim <> "" Then
            lc = txtFslc.Text.Trim
        Else
            lc = 0
        End If

        '偏距
        If txtFspj.Text.Trim <> "" Then
            pj = txtFspj.Text.Trim
        Else
            pj = 0
        End If

        '设计高程
        If txtFssjgc.Text.Trim <> "" Then
            sj = txtFssjgc.Text.Trim
        Else
            sj = 0
        End If

        '填挖
        If txtTwgd.Text.Trim <> "" Then
            tw = txtTwgd.Text.Trim
        Else
            tw = 0
        End If

        '移桩
        If txtFsyz.Text.Trim <> "" Then
            yz = txtFsyz.Text.Trim
        Else
            yz = 0
        End If

        '系统时间
        Dim DT As Date           '定义一个时间变量DT
        DT = System.DateTime.Now '取系统当前时间
        Dim sjsj As String      '保存时间字符窜
        sjsj = DT.Year & "年" & DT.Month & "月" & DT.Day & _
               "日" & DT.Hour & "时" & DT.Minute & "分" & _
               DT.Second & "秒"

        If IsNumeric(X) And IsNumeric(Y) And IsNumeric(Z) Then

            Cursor.Current = Cursors.WaitCursor

            Try     '保存数据

                ' Same append-or-create pattern as the stakeout save, with "反算数据" in the file
                ' name.
                If File.Exists(AppPath & "保存数据\" & openFileName & "反算数据" & ".txt") Then
                    Dim sr As StreamWriter = New StreamWriter _
                            (AppPath & "保存数据\" & openFileName & "反算数据" & ".txt", True, System.Text.Encoding.Default)
                    Try
                        sr.WriteLine("X：" & X & ",Y：" & Y & ",Z：" & Z & _
                                     ",反算里程" & lc & ",偏距" & pj & ",设计高程" & sj & ",填挖高度" & tw & ",移桩距离" & yz & ",保存时间" & sjsj)
                    Finally
                        sr.Close()
                    End Try
                Else
                    Directory.CreateDirectory(AppPath & "保存数据")
                    Dim fs As FileStream = New FileStream(AppPath & "保存数据\" & openFileName & "反算数据" & ".txt", FileMode.Create)
                    fs.Close()
                    Dim sr As StreamWriter = New StreamWriter _
                            (AppPath & "保存数据\" & openFileName & "反算数据" & ".txt", True, System.Text.Encoding.Default)
                    Try
                        sr.WriteLine("X：" & X & ",Y：" & Y & ",Z：" & Z & _
                                     ",反算里程" & lc & ",偏距" & pj & ",设计高程" & sj & ",填挖高度" & tw & ",移桩距离" & yz & ",保存时间" & sjsj)
                    Finally
                        sr.Close()
                    End Try
                End If
            Catch ex As Exception
                MsgBox("保存数据出错！", MsgBoxStyle.OkOnly, "错误")
                Exit Sub
            End Try

            Cursor.Current = Cursors.Default   '返回默认状态
            MsgBox("保存成功。", MsgBoxStyle.OkOnly, "提示")
            butFsSave.Enabled = False
        Else
            MsgBox("参数应为数字！", MsgBoxStyle.OkOnly, "提示")
        End If

    End Sub

    ''' <summary>
    ''' Typed coordinates are allowed only while CheckBox1 is checked. Unchecking it also clears the
    ''' four boxes, so both calculations fall back to the list choices.
    ''' </summary>
    Private Sub CheckBox1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckStateChanged

        If CheckBox1.Checked Then
            txtCzX.ReadOnly = False
            txtCzY.ReadOnly = False
            txtHsX.ReadOnly = False
            txtHsY.ReadOnly = False

        Else
            txtCzX.ReadOnly = True
            txtCzY.ReadOnly = True
            txtHsX.ReadOnly = True
            txtHsY.ReadOnly = True
            txtCzX.Text = ""
            txtCzY.Text = ""
            txtHsX.Text = ""
            txtHsY.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' In skew mode the offset box is always shown and the stake type list hidden. Leaving skew
    ''' mode restores the list, hides the offset only for "中桩", and clears the skew angle.
    ''' </summary>
    Private Sub cheFyjd_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cheFyjd.CheckStateChanged

        If cheFyjd.Checked Then
            txtXjjd.ReadOnly = False    '可写
            txtFyPj.Visible = True      '可见
            cboxFy.Visible = False      '不可见
        Else
            txtXjjd.ReadOnly = True    '只读
            cboxFy.Visible = True      '可见
            If cboxFy.Text = "中桩" Then    '不可见
                txtFyPj.Visible = False
            End If
            txtXjjd.Text = ""
        End If

    End Sub

    Private Sub cboxFy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxFy.SelectedIndexChanged

        ' The offset box is shown for every stake type except "中桩".
        If cboxFy.Text.Trim <> "中桩" Then
            txtFyPj.Visible = True
        End If

        If cboxFy.Text.Trim = "中桩" Then
            txtFyPj.Visible = False
        End If

    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click

        Dim frmX As New frmJgwfy
        frmX.Show()

    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click

        Dim frmX As New frmPlfy
        frmX.Show()

    End Sub

    ''' <summary>
    ''' Typed coordinates take priority in the calculations, so picking a list point clears them to
    ''' let the selection apply.
    ''' </summary>
    Private Sub comCz_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comCz.SelectedIndexChanged

        txtCzX.Text = ""
        txtCzY.Text = ""

    End Sub

    Private Sub comHs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comHs.SelectedIndexChanged

        txtHsX.Text = ""
        txtHsY.Text = ""

    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim frmX As New frmDataSelect
        frmX.Show()

    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The save handlers append "保存数据\" straight onto AppPath, so its value is expected to end
        ' with a path separator.
        AppPath = GetCurrentDirectory()

    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click

        Dim frmX As New frmNew
        frmX.Show()

    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click

        Dim frmX As New frmEdit
        frmX.Show()

    End Sub

End Class
