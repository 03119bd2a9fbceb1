' Works out road surface elevation at a chainage and offset, traces centerline coordinates, stakes
' out a point beside the centerline, formats chainages, angles and distances as text, and edits
' text files line by line. jsgc combines a profile built from the bg/glc/rg arrays with widths
' interpolated from cklc and a crossfall interpolated from ck. jszb and pdqx integrate a heading
' whose curvature changes linearly over an element, and leave the result in the module fields x, y
' and n. pdqx then calls jsgc, strLc-style formatting and chinaDMS/intXS, and writes its results
' into frmMain text boxes. The file routines all read the whole file, split it on CRLF, delete it
' and write it out again.
Imports System.Math
Imports System.IO

Partial Module Calc

    ''' <summary>
    ''' 计算路面高程
    ''' </summary>
    ''' <param name="k">桩号</param>
    ''' <param name="d">偏距</param>
    ''' <returns>返回路面高程</returns>
    ''' <remarks></remarks>
    Public Function jsgc(ByVal k As Double, ByVal d As Double)
        ' These stay 0 when k lies in no cklc interval, which also leaves ska at 0 so every offset
        ' gets crossfall.
        Dim btzyp, btzyl, btrzyp, btrzyl As Double
        Dim btpg As Double
        Dim ska As Double
        Dim ad As Double = Abs(d)
        '求出边高
        Dim m As Integer
        m = 1
        Dim bgp As Double, bgl As Double
        ' A later matching interval overwrites an earlier one, so a shared station uses the later
        ' interval. Example: cklc 0 to 100, clkz 3 to 5, k=50 gives btzyp = 2/100*50+3 = 4.
        For kk = 1 To cgkdi
            If k >= cklc(kk - 1) And k <= cklc(kk) Then
                btzyp = (clkz(kk) - clkz(kk - 1)) / (cklc(kk) - cklc(kk - 1)) * (k - cklc(kk - 1)) + clkz(kk - 1)
                btzyl = (clky(kk) - clky(kk - 1)) / (cklc(kk) - cklc(kk - 1)) * (k - cklc(kk - 1)) + clky(kk - 1)
                btrzyp = (cjkz(kk) - cjkz(kk - 1)) / (cklc(kk) - cklc(kk - 1)) * (k - cklc(kk - 1)) + cjkz(kk - 1)
                btrzyl = (cjky(kk) - cjky(kk - 1)) / (cklc(kk) - cklc(kk - 1)) * (k - cklc(kk - 1)) + cjky(kk - 1)
                ska = czk(kk) / 2#
                btpg = cjp(kk)
            End If
        Next
        ' bgp and bgl clamp |d| to the interpolated width on each side, so offsets past that width
        ' get the edge's rise.
        If ad > btzyp Then
            bgp = btzyp
        Else
            bgp = ad
        End If
        If ad > btzyl Then
            bgl = btzyl
        Else
            bgl = ad
        End If
        Dim pfj As Double = 0, plj As Double = 0
        Dim hp As Double = 0, lmgc As Double = 0
        Dim za1, za2, zaa As Double
        ' For each interior point m, za1 and za2 are the grades before and after it, and
        ' zaa=|(za2-za1)*rg(m)/2|. Example: za1=0.02, za2=-0.01 and rg=10000 give zaa=150. Before
        ' glc(m)-zaa the straight grade is used; within glc(m)±zaa the parabola is used; past that
        ' the next m is tried.
        For m = 1 To sss - 1
            za1 = (bg(m) - bg(m - 1)) / (glc(m) - glc(m - 1))
            za2 = (bg(m + 1) - bg(m)) / (glc(m + 1) - glc(m))
            zaa = Abs((za2 - za1) * rg(m) / 2)
            If k <= glc(m) - zaa Then
                lmgc = (k - glc(m - 1)) * za1 + bg(m - 1)
                Exit For
            ElseIf k <= glc(m) + zaa Then
                ' With x = k-(glc(m)-zaa), this is the tangent elevation at the curve start plus
                ' za1*x plus (za2-za1)*x²/(4*zaa), so the grade changes from za1 to za2 over the
                ' 2*zaa length.
                lmgc = bg(m) - za1 * zaa + za1 * (k - (glc(m) - zaa)) + (za2 - za1) * (k - (glc(m) - zaa)) * (k - (glc(m) - zaa)) / (2 * zaa) / 2
                Exit For
            End If
        Next

        ' If k is past the end of the last point's curve, the final grade from bg(sss-1) replaces
        ' whatever the loop produced.
        za1 = (bg(sss - 1) - bg(sss - 2)) / (glc(sss - 1) - glc(sss - 2))
        za2 = (bg(sss) - bg(sss - 1)) / (glc(sss) - glc(sss - 1))
        zaa = Abs((za2 - za1) * rg(m) / 2)
        If k >= glc(sss - 1) + zaa Then lmgc = (k - glc(sss - 1)) * za2 + bg(sss - 1)

        ' Within half of czk the profile elevation alone is used; 141 returns the same lmgc in
        ' this case.
        If Abs(d) <= ska Then
            jsgc = lmgc
        ElseIf cglxCalc = 0 Then
            ' Linear interpolation of crossfall between ck stations. The interval is half-open, so
            ' a shared station belongs to the later interval; the last interval also takes ck(ccc).
            For m = 1 To ccc  '直线超高
                If k >= ck(m - 1) And (k < ck(m) Or (m = ccc And k = ck(m))) Then
                    If d < 0 Then
                        ' Example: ck 0 to 50, cf 0.02 to 0.06, k=25 gives hp=0.04.
                        hp = (cf(m) - cf(m - 1)) / (ck(m) - ck(m - 1)) * (k - ck(m - 1)) + cf(m - 1)
                        ' When cz(m-1) > -1 the outer slope is btpg; otherwise it is the smaller
                        ' of hp and btpg.
                        If cz(m - 1) > -1 Then
                            pfj = btpg
                        ElseIf hp < btpg Then
                            pfj = hp
                        Else
                            pfj = btpg
                        End If
                        If bgp > btzyp - btrzyp Then
                            ' The width up to btzyp-btrzyp is sloped at hp from ska outward.
                            ' The rest out to bgp is sloped at pfj.
                            lmgc = lmgc + hp * (btzyp - ska - btrzyp) + (bgp - (btzyp - btrzyp)) * pfj
                        Else
                            ' Example: ska=3.75, bgp=5, hp=0.02 raise lmgc by 0.025.
                            lmgc = lmgc + hp * (bgp - ska)
                        End If
                    Else
                        ' For non-negative offsets the same scheme runs with cu, and the cz test
                        ' is mirrored (< 1).
                        hp = (cu(m) - cu(m - 1)) / (ck(m) - ck(m - 1)) * (k - ck(m - 1)) + cu(m - 1)
                        If cz(m - 1) < 1 Then
                            plj = btpg
                        ElseIf hp < btpg Then
                            plj = hp
                        Else
                            plj = btpg
                        End If
                        If bgl > btzyl - btrzyl Then
                            lmgc = lmgc + hp * (btzyl - ska - btrzyl) + (bgl - (btzyl - btrzyl)) * plj
                        Else
                            lmgc = lmgc + hp * (bgl - ska)
                        End If
                    End If
                End If
            Next
        ElseIf cglxCalc = 1 Then
            ' The crossfall is a cubic in t=(k-ck(m-1))/(ck(m)-ck(m-1)): hp = start + Δ*t²*(3-2t),
            ' so it is flat at both ends. t=0.5 gives half of Δ. The width handling matches the
            ' linear case.
            For m = 1 To ccc
                If k >= ck(m - 1) And (k < ck(m) Or (m = ccc And k = ck(m))) Then
                    If d < 0 Then
                        hp = (cf(m) - cf(m - 1)) * ((k - ck(m - 1)) ^ 2) / ((ck(m) - ck(m - 1)) ^ 3) * _
                                 (3 * (ck(m) - ck(m - 1)) - 2 * (k - ck(m - 1))) + cf(m - 1)
                        If cz(m - 1) > -1 Then
                            pfj = btpg
                        ElseIf hp < btpg Then
                            pfj = hp
                        Else
                            pfj = btpg
                        End If
                        If bgp > btzyp - btrzyp Then
                            lmgc = lmgc + hp * (btzyp - ska - btrzyp) + (bgp - (btzyp - btrzyp)) * pfj
                        Else
                            lmgc = lmgc + hp * (bgp - ska)
                        End If
                    Else
                        hp = (cu(m) - cu(m - 1)) * ((k - ck(m - 1)) ^ 2) / ((ck(m) - ck(m - 1)) ^ 3) * _
                                            (3 * (ck(m) - ck(m - 1)) - 2 * (k - ck(m - 1))) + cu(m - 1)
                        If cz(m - 1) < 1 Then
                            plj = btpg
                        ElseIf hp < btpg Then
                            plj = hp
                        Else
                            plj = btpg
                        End If
                        If bgl > btzyl - btrzyl Then
                            lmgc = lmgc + hp * (btzyl - ska - btrzyl) + (bgl - (btzyl - btrzyl)) * plj
                        Else
                            lmgc = lmgc + hp * (bgl - ska)
                        End If
                    End If
                End If
            Next
        End If
        ' If k falls in no ck interval, or cglxCalc is neither 0 nor 1, no crossfall is added.
        jsgc = lmgc
    End Function

    ''' <summary>
    ''' 计算标准中桩坐标
    ''' </summary>
    ''' <param name="o"></param>
    ''' <param name="tempR">起点曲率</param>
    ''' <param name="tempH">终点曲率</param>
    ''' <param name="nn">起点方位角</param>
    ''' <param name="xx">起点坐标</param>
    ''' <param name="yy"></param>
    ''' <param name="zz">总长</param>
    ''' <remarks></remarks>
    Public Sub jszb(ByVal o As Double, ByVal tempR As Double, ByVal tempH As Double, ByVal nn As Double, ByVal xx As Double, ByVal yy As Double, ByVal zz As Double)
        ' Heading along the element is deg(nn) + (c*s/o + 2*tempR)*s/2 radians converted to
        ' degrees. Composite Simpson over 96 steps of o/96 integrates cos and sin of that heading.
        ' The 48 odd nodes get weight 4, the 47 interior even nodes weight 2 and the two ends
        ' weight 1, all times h/3 = o/288.
        Dim z1 As Double, c As Double
        z1 = 48   '确定划分点数量
        Dim ic2 As Double, ic3 As Double
        ' c is the curvature change across o. n is the end heading: 90/PI equals (1/2)*(180/PI).
        ' Example: tempR=tempH=0.001 and o=100 give c=0, so n = deg(nn)+5.73°.
        c = (tempH - tempR) / zz * o
        n = deg(nn) + (c + 2 * tempR) * o * 90 / PI
        x = 0
        y = 0
        ic2 = 0
        ic3 = 0
        While z1 > 0
            ' Odd nodes sit at s = o*(2*z1-1)/96.
            x = x + Cos((deg(nn) + (c * (2 * z1 - 1) / 96 + 2 * tempR) * (o / 2) * (2 * z1 - 1) / 96 * 180 / PI) * PI / 180)
            y = y + Sin((deg(nn) + (c * (2 * z1 - 1) / 96 + 2 * tempR) * (o / 2) * (2 * z1 - 1) / 96 * 180 / PI) * PI / 180)
            z1 = z1 - 1
        End While
        z1 = 47
        While z1 > 0
            ' Even interior nodes sit at s = o*z1/48 for z1 from 47 down to 1.
            ic2 = ic2 + Cos((deg(nn) + (c * z1 / 48 + 2 * tempR) * (o / 2) * (z1 / 48) * 180 / PI) * PI / 180)
            ic3 = ic3 + Sin((deg(nn) + (c * z1 / 48 + 2 * tempR) * (o / 2) * (z1 / 48) * 180 / PI) * PI / 180)
            z1 = z1 - 1
        End While
        ' The Simpson sum is added to the start point; x, y and n are left in module fields for
        ' the caller.
        x = xx + o / 288 * (Cos(deg(nn) * PI / 180) + 4 * x + 2 * ic2 + Cos(n * PI / 180))
        y = yy + o / 288 * (Sin(deg(nn) * PI / 180) + 4 * y + 2 * ic3 + Sin(n * PI / 180))
    End Sub


    ''' <summary>
    ''' 通过线路上已知点计算出某个处边高的坐标
    ''' </summary>
    ''' <param name="lc">路程</param>
    ''' <param name="jd">角度</param>
    ''' <param name="jl">距离</param>
    ''' <remarks></remarks>
    Public Sub pdqx(ByVal lc As Double, ByVal jd As Double, ByVal jl As Double)
        ' Finds each element i whose slc range holds lc, integrates from its start point exactly
        ' as jszb does, then offsets by jd and jl.
        Dim dx As Double
        Try
            Dim i As Integer
            For i = 1 To zbiii
                If lc >= slc(i - 1) And lc <= slc(i) Then
                    Dim hx, hy As Double
                    ' A zero entry is kept at 0 instead of inverted, so it gives zero curvature at
                    ' that end.
                    If sr(i - 1) <> 0 Then hy = 1 / sr(i - 1) Else hy = sr(i - 1)
                    If sh(i - 1) <> 0 Then hx = 1 / sh(i - 1) Else hx = sh(i - 1)
                    Dim z1, lcc, c As Double
                    z1 = 48
                    lcc = lc - slc(i - 1)    '实际里程减去上桩号
                    ' c is the curvature increase across lcc, as in jszb, with the same
                    ' Simpson integration below.
                    c = (hx - hy) / (slc(i) - slc(i - 1)) * lcc
                    n = deg(sn(i - 1)) + (c + 2 * hy) * lcc * 90 / PI
                    x = 0
                    y = 0
                    Dim ic2, ic3 As Double
                    ic2 = 0
                    ic3 = 0
                    While z1 > 0
                        x = x + Cos((deg(sn(i - 1)) + (c * (2 * z1 - 1) / 96 + 2 * hy) * (lcc / 2) * (2 * z1 - 1) / 96 * 180 / PI) * PI / 180)
                        y = y + Sin((deg(sn(i - 1)) + (c * (2 * z1 - 1) / 96 + 2 * hy) * (lcc / 2) * (2 * z1 - 1) / 96 * 180 / PI) * PI / 180)
                        z1 = z1 - 1
                    End While
                    z1 = 47
                    While z1 > 0
                        ic2 = ic2 + Cos((deg(sn(i - 1)) + (c * z1 / 48 + 2 * hy) * (lcc / 2) * (z1 / 48) * 180 / PI) * PI / 180)
                        ic3 = ic3 + Sin((deg(sn(i - 1)) + (c * z1 / 48 + 2 * hy) * (lcc / 2) * (z1 / 48) * 180 / PI) * PI / 180)
                        z1 = z1 - 1
                    End While
                    ' This is the centerline point at lc, before the offset.
                    x = sx(i - 1) + lcc / 288 * (Cos(deg(sn(i - 1)) * PI / 180) + 4 * x + 2 * ic2 + Cos(n * PI / 180))    '计算终点的X坐标
                    y = sy(i - 1) + lcc / 288 * (Sin(deg(sn(i - 1)) * PI / 180) + 4 * y + 2 * ic3 + Sin(n * PI / 180))    '计算终点的Y坐标
                    ' jd is added to the centerline heading n, so the offset direction is relative
                    ' to the centerline.
                    x = x + Cos((jd + n) * PI / 180) * jl     '给定距离和方位角计算测点坐标
                    y = y + Sin((jd + n) * PI / 180) * jl     '给定距离和方位角计算测点坐标
                    ' Int(v*1000+0.5)/1000 rounds to three decimals, half up, for negative values
                    ' too.
                    x = Int((x + 0.0005) * 1000) / 1000   '修约为三位小数
                    y = Int((y + 0.0005) * 1000) / 1000 '修约为三位小数
                    Dim a As Double, b As Double, C1 As Double, C2 As Double
                    ' The difference from (xi, yi) to the staked point goes to clacJD and clacJL,
                    ' and the results are shown as an angle and a distance. The angle text is
                    ' skipped while qxjg is True.
                    a = x - xi
                    b = y - yi
                    C1 = clacJD(a, b) '-----(1)
                    C2 = clacJL(a, b) '----(2)
                    If qxjg = False Then frmMain.txtFyfwj.Text = chinaDMS(C1)
                    frmMain.txtFyjl.Text = intXS(C2)
                    frmMain.txtFyX.Text = intXS(x)
                    frmMain.txtFyY.Text = intXS(y)
                    Dim qxfwj As Double
                    ' A single +360 brings a heading down to -360 into the 0–360 range.
                    If n < 0 Then qxfwj = n + 360 Else qxfwj = n
                    frmMain.txtFyQxfwj.Text = chinaDMS(DMS(qxfwj))
                    ' With jd=270 the offset is passed to jsgc as negative, which selects its d<0
                    ' branch.
                    If jd = 270 Then jl = -jl
                    ' Elevation is only computed when glc(0) and glc(1) differ.
                    If glc(0) <> glc(1) Then
                        Dim sjgc As Double
                        sjgc = Int((jsgc(lc, jl) + 0.0005) * 1000) / 1000
                        ' An optional thickness is subtracted from the design elevation.
                        ' Non-numeric input shows a message and leaves before fsPdqx is updated.
                        If frmMain.txtFyhd.Text.Trim <> "" Then
                            If IsNumeric(frmMain.txtFyhd.Text.Trim) = False Then
                                MsgBox("路面厚度必须为数字！", 0, "提示")
                                Exit Sub
                            Else
                                dx = frmMain.txtFyhd.Text
                            End If
                        Else
                            dx = 0
                        End If
                        frmMain.txtFygc.Text = intXS(sjgc) - dx
                    End If
                End If
            Next
            ' fsPdqx is the distance from the staked point to (fx, fy). If no element matched, x
            ' and y keep their previous values.
            fsPdqx = Sqrt(((x - fx) ^ 2) + ((y - fy) ^ 2))
        Catch
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' 将小数格式转换为K100+123.456
    ''' </summary>
    ''' <param name="lc"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function strLc(ByVal lc As Double) As String
        ' Example: 12345.6 splits into "12345" and ".6", giving "12+345" and ".600", so the result
        ' is "K12+345.600". 1.5 gives "K0+001.500", and 0 gives "K0+000.000".
        Dim q1 As String, q2 As String, q3 As String, q4 As String
        q1 = ""
        If lc > 0 Then
            q1 = ""
        ElseIf lc < 0 Then
            q1 = "-"
        End If
        q2 = Abs(lc)
        If InStr(q2, ".") > 0 Then
            q3 = Left(q2, InStr(q2, ".") - 1)
            q4 = Right(q2, Len(q2) - InStr(q2, ".") + 1)
            If Len(q3) > 3 Then
                q3 = Left(q3, Len(q3) - 3) + "+" + Right(q3, 3)
            ElseIf Len(q3) = 1 Then
                q3 = "0+00" + q3
            ElseIf Len(q3) = 2 Then
                q3 = "0+0" + q3
            ElseIf Len(q3) = 3 Then
                q3 = "0+" + q3
            Else
                q3 = "0+000"
            End If
            ' Fractions longer than three digits are kept as they are, not rounded.
            If Len(q4) = 2 Then
                q4 = q4 + "00"
            ElseIf Len(q4) = 3 Then
                q4 = q4 + "0"
            Else
                q4 = q4
            End If
        Else
            If Len(q2) > 3 Then
                q3 = Left(q2, Len(q2) - 3) + "+" + Right(q2, 3)
            ElseIf Len(q2) = 1 Then
                q3 = "0+00" + q2
            ElseIf Len(q2) = 2 Then
                q3 = "0+0" + q2
            Else
                q3 = "0+" + q2
            End If
            q4 = ".000"
        End If
        strLc = q1 + "K" + q3 + q4
    End Function

    ''' <summary>
    ''' 把度.分秒格式的角度转换为度分秒字符串
    ''' </summary>
    ''' <param name="jd"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function chinaDMS(ByVal jd) As String
        ' The input packs degrees, minutes and seconds as D.MMSS, so 12.3456 gives "12度34分56秒".
        Dim jdD, jdF, jdM As Double
        Dim outJD As String
        outJD = 0

        ' A negative angle gets 360 added once.
        If jd < 0 Then
            jd = jd + 360
        End If
        ' The tiny addition keeps values such as .3000 stored slightly low from dropping a digit
        ' when Int truncates.
        jd = jd + 0.0000000001

        jdD = Int(jd)

        jdF = Int((jd - jdD) * 100)

        jdM = Int(jd * 10000 - jdD * 10000 - jdF * 100)

        ' A 60 in seconds or minutes carries into the next unit.
        If jdM = 60 Then
            jdM = 0
            jdF = jdF + 1
        End If
        If jdF = 60 Then
            jdF = 0
            jdD = jdD + 1
        End If

        If jdD > 360 Then
            jdD = jdD - 360
        End If

        ' Minutes and seconds below 10 are padded to two digits; both checks run, so the last
        ' matching line wins.
        If jdM < 10 Or jdF < 10 Then
            If jdM < 10 Then outJD = jdD & "度" & jdF & "分0" & jdM & "秒"
            If jdF < 10 Then outJD = jdD & "度0" & jdF & "分" & jdM & "秒"
            If jdM < 10 And jdF < 10 Then outJD = jdD & "度0" & jdF & "分0" & jdM & "秒"
        Else
            outJD = jdD & "度" & jdF & "分" & jdM & "秒"
        End If
        chinaDMS = outJD
    End Function

    ''' <summary>
    ''' Formats a value with exactly three decimals, rounded half up. Example: -3.14159 gives
    ''' "-3.142" and 2.05 gives "2.050". A value that rounds to zero but was negative gives
    ''' "-0.000".
    ''' </summary>
    Public Function intXS(ByVal k As Double) As String
        Dim m As String, z As String, z1 As Double
        If Math.Sign(k) < 0 Then
            m = "-"
        Else
            m = ""
        End If
        k = Int((Abs(k) + 0.0005) * 1000) / 1000
        If Int(k) = 0 Then
            z = m + "0"
        Else
            z = m & Int(k)
        End If
        ' The last three digits of k*1000 are the thousandths. A value under 0.1 such as 0.005
        ' gives 5, which is padded to ".005".
        z1 = Right(k * 1000, 3)
        If z1 <> 0 Then
            If z1 < 10 Then
                intXS = z & ".00" & z1
            ElseIf z1 < 100 Then
                intXS = z & ".0" & z1
            Else
                intXS = z & "." & z1
            End If
        Else
            intXS = z + ".000"
        End If
    End Function

    ''' <summary>
    ''' 替换指定行
    ''' </summary>
    ''' <param name="str"></param>
    ''' <param name="strSourceFile"></param>
    ''' <param name="intRow"></param>
    ''' <remarks></remarks>
    Public Sub ReplaceTxt(ByVal str As String, ByVal strSourceFile As String, ByVal intRow As Long)
        ' Replaces the zero-based line intRow with str and rewrites the file with the default
        ' encoding. If intRow is out of range, the content is rewritten unchanged.
        Dim fsi As FileStream
        Dim sri As StreamReader, swr As StreamWriter
        Dim M As Integer
        Dim data() As String


        fsi = New FileStream(strSourceFile, FileMode.Open)
        sri = New StreamReader(fsi, System.Text.Encoding.Default)
        Dim strText As String = sri.ReadToEnd
        sri.Close()
        fsi.Close()

        ' Splitting text that ends in CRLF leaves an empty last element. The loop stops before it,
        ' so a final line without a CRLF is dropped.
        data = Split(strText, vbCrLf)
        '删除源文件
        If System.IO.File.Exists(strSourceFile) Then
            ' The original is deleted before the rewrite, so a failure while writing leaves only
            ' what was already written.
            System.IO.File.Delete(strSourceFile)
        End If



        ' Append mode on the deleted path starts a new file.
        swr = New StreamWriter(strSourceFile, True, System.Text.Encoding.Default)
        swr.NewLine = vbCrLf
        Try
            For M = 0 To UBound(data) - 1
                If M = intRow Then
                    swr.WriteLine(str)
                Else
                    swr.WriteLine(data(M))
                End If
            Next
        Catch ex As Exception
            Throw
        Finally
            swr.Close()
        End Try
    End Sub

    ''' <summary>
    ''' 删除指定行
    ''' </summary>
    ''' <param name="strSourceFile"></param>
    ''' <param name="intRow"></param>
    ''' <remarks></remarks>
    Public Sub delTxt(ByVal strSourceFile As String, ByVal intRow As Long)
        ' Rewrites the file without the zero-based line intRow. A missing file does nothing, and
        ' any exception is swallowed, which can leave the file deleted or partly written.
        Dim fsi, fsw As FileStream
        Dim sri As StreamReader
        Dim swr As StreamWriter
        Dim M As Integer
        Dim data() As String
        Try
            If System.IO.File.Exists(strSourceFile) Then
                fsi = New FileStream(strSourceFile, FileMode.Open)
                sri = New StreamReader(fsi, System.Text.Encoding.Default)
                data = Split(sri.ReadToEnd, vbCrLf)
                sri.Close()
                fsi.Close()

                '删除源文件
                System.IO.File.Delete(strSourceFile)

                ' This creates an empty file before it is reopened in append mode.
                fsw = New FileStream(strSourceFile, FileMode.Create)
                fsw.Close()

                swr = New StreamWriter(strSourceFile, True, System.Text.Encoding.Default)
                swr.NewLine = vbCrLf


                For M = 0 To UBound(data) - 1
                    If M <> intRow Then
                        Try
                            swr.WriteLine(data(M))
                        Catch ex As Exception
                            Throw
                        End Try
                    End If
                Next
                swr.Close()
            End If


        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' 读取指定行的信息
    ''' </summary>
    ''' <param name="strSourceFile"></param>
    ''' <param name="intRow"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getTxt(ByVal strSourceFile As String, ByVal intRow As Long) As String
        ' Returns the zero-based line intRow. A missing file or an index past the last split
        ' element raises an exception to the caller. For text ending in CRLF, the index one past
        ' the last line returns "".
        Dim fsi As FileStream
        Dim sri As StreamReader
        Dim data() As String
        Dim strText As String


        fsi = New FileStream(strSourceFile, FileMode.Open)
        sri = New StreamReader(fsi, System.Text.Encoding.Default)
        strText = sri.ReadToEnd

        sri.Close()
        fsi.Close()

        data = Split(strText, vbCrLf)

        getTxt = data(intRow)
    End Function

    ''' <summary>
    ''' 将指定行以下的数据下移一行
    ''' </summary>
    ''' <param name="strSourceFile"></param>
    ''' <param name="intRow"></param>
    ''' <param name="str"></param>
    ''' <remarks></remarks>
    Public Sub insertTxt(ByVal strSourceFile As String, ByVal intRow As Long, ByVal str As String)
        ' Writes str before the zero-based line intRow, so that line and everything after it move
        ' down one. If intRow is past the last line, nothing is inserted. As in ReplaceTxt, the
        ' last split element is not written.
        Dim fsi As FileStream
        Dim sri As StreamReader
        Dim swr As StreamWriter
        Dim M As Integer
        Dim data() As String
        Dim strText As String


        fsi = New FileStream(strSourceFile, FileMode.Open)
        sri = New StreamReader(fsi, System.Text.Encoding.Default)

        strText = sri.ReadToEnd

        sri.Close()
        fsi.Close()

        data = Split(strText, vbCrLf)
        '删除源文件
        If System.IO.File.Exists(strSourceFile) Then
            System.IO.File.Delete(strSourceFile)
        End If


        swr = New StreamWriter(strSourceFile, True, System.Text.Encoding.Default)
        swr.NewLine = vbCrLf


        Try
            For M = 0 To UBound(data) - 1
                If M = intRow Then
                    swr.WriteLine(str)
                    swr.WriteLine(data(M))
                Else
                    swr.WriteLine(data(M))
                End If
            Next
        Catch ex As Exception
            Throw
        Finally
            swr.Close()
        End Try
    End Sub

End Module
