' Projects the surveyed point (fx, fy) onto a road alignment and shows the result in frmMain's
' text boxes: chainage, side offset, design elevation, cut or fill height and slope-edge shift.
' The alignment is held in module arrays of point coordinates, chainages, tangent azimuths and end
' curvatures. jsfs first scans the segments for one whose start and end normals bracket the point.
' It then repeatedly steps the chainage along the tangent and recomputes the alignment point by
' Simpson integration of an arc whose curvature changes linearly with chainage, until the
' along-tangent residue is negligible. At that point it either hands the chainage to pdqx, or
' adjusts it for chain breaks, takes the elevation from jsgc less the typed pavement thickness,
' and interpolates tiered slope tables by chainage to get the slope width. Values such as tw, yz,
' lc, n and tempTfh are not declared in the routine and keep what it sets after it returns.
Partial Module Calc

    '反算：根据点坐标fx,fy求出里程、偏距、设计高程、填挖高度及边坡内外移距离
    ' k已知里程，o已知方向角，x已知线路坐标x,y已知线路坐标y,fwj已知切线方位角
    Public Sub jsfs(ByVal k As Double, ByVal o As Double, ByVal x As Double, ByVal y As Double, ByVal fwj As Double)
        ' Finds the chainage and offset of the point (fx, fy) against the alignment. It then
        ' writes chainage, left/right offset, design elevation, cut/fill height and slope-edge
        ' shift to frmMain. All parameters are ByVal, so the reassignments below never reach the
        ' caller. Any exception ends the routine with a message: boxes written before the
        ' failure show new values, and the rest keep their old text.
        Try
            ' x1, y1 and x2, y2 are the vectors from a segment's start and end point to (fx, fy).
            ' bspace later holds how far lc lies past the start of its segment.
            Dim bspace As Double, x1 As Double, x2 As Double, y1 As Double, y2 As Double
            Dim bcurlc As Double, bcurlcf As Double
            Dim blx As Double, ahh As Integer   'ahh断链标记
            'bcurlc起点方位角，bcurlcf终点方位角
            'blx方向余弦
            Dim btxy As Double, bdstyh As Double
            ' bfsgc, bdstyh, btwgd and btwc each play several roles below. bfsgc is a chainage
            ' copy, then the design elevation, then the Simpson counter. bdstyh is a distance,
            ' then the signed offset, then a curvature increment. btwgd and btwc are Simpson sums
            ' before btwc becomes the slope-edge shift. Moving code between phases must respect
            ' which role is live at that point.
            Dim bfwj As Double, bcgc As Double, bfsgc As Double, btwgd As Double
            Dim btwc As Double
            ' bi walks the segments in both segment scans. bjd is re-read from frmMain.txtFslmhd
            ' each time an output branch runs, so the box's current text is always what is used.
            Dim bi As Integer, bjd As Double  'bjd路面厚度
            ' ai indexes chain-break entries and slope-table intervals in the output branches.
            Dim ai As Integer
            '标记控制并求出k所在的坐标点
            Dim i As Integer   '记录k所在的路线坐标的标记
            ' bsy is the bearing in degrees from the current alignment point (x, y) to (fx, fy),
            ' kept in [0, 360) by the correction made right after it is computed.
            Dim bsy As Double 'bsy点的方位角
            ' jd holds the smallest fsPdqx seen so far during the segment scan.
            Dim jd As Double
            ' bx, by hold the vector from the current alignment point to (fx, fy), recomputed on
            ' every pass.
            Dim bx As Double, by As Double
            '------------------------
            ahh = 0
            ' Because jd starts at 100000, the first bracketing segment whose fsPdqx is below that
            ' value is accepted. If no segment brackets the point, i stays 0 and the caller's k,
            ' o, x, y and fwj seed the iteration unchanged.
            jd = 100000
            ' Segment bi runs from point bi - 1 to point bi, so sx, sy, slc and sn are read at
            ' indices 0 through zbiii.
            For bi = 1 To zbiii
                x1 = fx - sx(bi - 1)
                y1 = fy - sy(bi - 1)
                ' Both ends are measured so the test below can check which side of each end's
                ' normal the point lies on.
                x2 = fx - sx(bi)
                y2 = fy - sy(bi)
                '起点的方位角
                If x1 = 0 Then
                    ' With x1 = 0 the arctangent cannot be taken. The bearing is then 90 or -90 by
                    ' the sign of y1, or 0 when the point coincides with the start point.
                    bcurlc = 90 * Math.Sign(y1)
                Else
                    ' The arctangent gives -90 to 90 degrees, and adding 180 when x1 is negative
                    ' moves the result into the proper half-plane. For x1 = -3, y1 = 4: atan(-4/3)
                    ' = -53.13, plus 180 gives 126.87. Results are not normalised to 0..360 here
                    ' because only their cosines are used.
                    bcurlc = Math.Atan(y1 / x1) * 180 / Math.PI + 90 * (1 - Math.Sign(x1))
                End If
                '终点的方位角
                If x2 = 0 Then
                    bcurlcf = 90 * Math.Sign(y2)
                Else
                    ' The same bearing rule is applied from the segment's end point, giving a
                    ' value in [-90, 270).
                    bcurlcf = Math.Atan(y2 / x2) * 180 / Math.PI + 90 * (1 - Math.Sign(x2))
                End If
                '是否跨越线段
                If slc(bi) - slc(bi - 1) > 0.01 Then '里程间隔大于0.01
                    ' The point counts as lying alongside the segment when it is not behind the
                    ' start normal (cosine of bearing minus start azimuth >= 0) and not past the
                    ' end normal (that cosine at the end <= 0). Example: start azimuth 45 and
                    ' bearing 100 give cos 55 = 0.57; end azimuth 50 and bearing 200 give cos 150
                    ' = -0.87, so the segment qualifies. On winding alignments several segments
                    ' can qualify.
                    If Math.Cos((bcurlc - DEG(sn(bi - 1))) * Math.PI / 180) >= 0 _
                    And Math.Cos((bcurlcf - DEG(sn(bi))) * Math.PI / 180) <= 0 Then
                        ' Only the fsPdqx value left by pdqx is read here. Each candidate is
                        ' evaluated at its own midpoint chainage with both other arguments zero.
                        pdqx((slc(bi) - slc(bi - 1)) / 2 + slc(bi - 1), 0, 0) '以线段中点里程调用pdqx
                        '取fsPdqx最小的线段
                        If jd > fsPdqx Then
                            jd = fsPdqx
                            i = bi
                        End If
                    End If
                End If
            Next
            ' The winning segment's start point, chainage and azimuth become the first estimate. o
            ' is in decimal degrees via DEG, while fwj keeps the stored form. The two are kept
            ' apart because the angle tests below use o directly and convert fwj themselves.
            If i > 0 Then
                x = sx(i - 1) : y = sy(i - 1)
                k = slc(i - 1) : o = DEG(sn(i - 1)) : fwj = sn(i - 1)
            End If
            '-------------------------求fx,fy方向位置
            Do
                blx = 0
                bx = fx - x
                by = fy - y
                ' bdstyh starts each pass as the straight-line distance to the point. After the
                ' bearing step it is replaced by its signed perpendicular part.
                bdstyh = Math.Sqrt(bx * bx + by * by)
                ' When by is exactly zero the result is output at once with k unchanged. The
                ' offset is then the full distance signed by tempTfh, which holds the side
                ' recorded on an earlier pass or an earlier call.
                If by = 0 Then
                    'by为0时输出结果
                    k = Int((k + 0.0005) * 1000) / 1000
                    ' The distance is rounded first and only then given its side by tempTfh, so
                    ' 10.0004 on either side becomes 10.000 in magnitude.
                    bdstyh = Int((bdstyh + 0.0005) * 1000) / 1000 * tempTfh
                    ' The chain-break adjustment works on this copy, so k itself stays in
                    ' continuous chainage for jsgc and the slope-table lookups.
                    bfsgc = k '记录当前里程
                    '断链处理
                    If bDl = True Then
                        ' Entries 0 through ddd are checked in order, and each can shift the value
                        ' again. Example with dlq = 1000, dlz = 980 and dlc = 20: a chainage of
                        ' 970 lies in (960, 980], becomes 990 and sets ahh. A chainage of 1010
                        ' exceeds dlq and becomes 1030, and 990 is left alone.
                        For ai = 0 To ddd
                            If bfsgc > dlz(ai) - dlc(ai) And bfsgc <= dlq(ai) - dlc(ai) Then
                                bfsgc = bfsgc + dlc(ai)
                                ahh = 1  'ahh=1 显示负号
                            End If
                            ' A value shifted by the test above ends in (dlz, dlq], so this test
                            ' cannot shift it again for the same entry. It applies only to values
                            ' already beyond dlq.
                            If bfsgc > dlq(ai) Then bfsgc = bfsgc + dlc(ai)
                        Next
                    End If
                    If ahh = 0 Then
                        frmMain.txtFslc.Text = strLc(bfsgc)
                    Else
                        frmMain.txtFslc.Text = "-" & strLc(bfsgc)
                    End If
                    ' Negative offsets are shown as left (左), positive ones as right (右), and
                    ' exactly zero as 中. The magnitude is formatted by intXS.
                    If bdstyh < 0 Then
                        frmMain.txtFspj.Text = "左" & intXS(Math.Abs(bdstyh)) & "米"
                    ElseIf bdstyh > 0 Then
                        frmMain.txtFspj.Text = "右" & intXS(bdstyh) & "米"
                    Else
                        frmMain.txtFspj.Text = "中"
                    End If
                    '计算路基设计高程
                    If glc(0) <> glc(1) Then  '高低路肩
                        bfsgc = jsgc(k, bdstyh)
                    Else
                        bfsgc = 0
                    End If
                    ' A blank box means zero thickness. A non-numeric entry shows a message and
                    ' leaves the routine: the chainage and offset boxes already show the new
                    ' point, while the elevation and later boxes keep their old text.
                    If frmMain.txtFslmhd.Text.Trim() <> "" Then '求出路面厚度bjd
                        If Not IsNumeric(frmMain.txtFslmhd.Text.Trim()) Then
                            MsgBox("路面厚度必须为数字！", MsgBoxStyle.OkOnly, "提示")
                            Exit Sub
                        Else
                            bjd = CDbl(frmMain.txtFslmhd.Text)
                        End If
                    Else : bjd = 0
                    End If
                    ' The thickness is subtracted before rounding, so jsgc 100.0 with thickness
                    ' 0.6 gives a design elevation of 99.4.
                    bfsgc = bfsgc - bjd
                    ' Because rounding follows the subtraction, the elevation shown and the cgc
                    ' comparison just below use the same three-decimal value.
                    bfsgc = Int((bfsgc + 0.0005) * 1000) / 1000
                    frmMain.txtFssjgc.Text = intXS(bfsgc)     '路面厚度影响设计高程
                    ' tw is zero or positive when cgc is at or above the design elevation and then
                    ' gets the cut label 挖; a negative tw gets 填 and its magnitude. With cgc =
                    ' 103.2 and a design of 99.4, tw is 3.8.
                    tw = cgc - bfsgc '填挖高度
                    tw = Int((tw + 0.0005) * 1000) / 1000
                    If tw >= 0 Then  '显示填挖高度
                        frmMain.txtTwgd.Text = "挖" & intXS(tw) & "米"
                    Else
                        frmMain.txtTwgd.Text = "填" & intXS(Math.Abs(tw)) & "米"
                    End If
                    If glc(0) <> glc(1) Then '高低路肩
                        tw = cgc - jsgc(k, Math.Sign(bdstyh) * 10000)
                    Else
                        tw = 0
                    End If
                    '计算边坡宽度yz
                    tw = cgc - (bfsgc + bjd) '不管是挖土还是填土都是从原地面开始计算宽度yzkd+高度，原地面=设计高程+填挖土高度（在计算设计高程时已考虑路面厚度，即，路基设计高程不含路面厚度）
                    ' A negative tw selects the fill tables. Zero or positive selects the cut
                    ' tables, where tw = 0 lands in tier 1 and gives only the first-tier width
                    ' yzkdo.
                    If tw < 0 Then
                        ' A negative offset uses the left tables. The right tables also take a
                        ' point lying exactly on the centreline.
                        If bdstyh < 0 Then  '左侧填方
                            ' Each interval ai spans tzk(ai - 1) to tzk(ai) inclusive, and each
                            ' tier's width, height and ratio are linearly interpolated inside it.
                            ' With tzk 1000 and 1200 and tzko 2 and 4, k = 1050 gives 2.5. A k on
                            ' a shared breakpoint matches two intervals that yield the same value.
                            ' If k lies in no interval, the yz values keep whatever they held
                            ' before.
                            For ai = 1 To tzi
                                If k >= tzk(ai - 1) And k <= tzk(ai) Then
                                    yzkdo = (tzko(ai) - tzko(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzko(ai - 1)
                                    yzgdo = (tzgo(ai) - tzgo(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzgo(ai - 1)
                                    yzpdo = (tzpo(ai) - tzpo(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzpo(ai - 1)
                                    yzkdt = (tzkt(ai) - tzkt(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzkt(ai - 1)
                                    yzgdt = (tzgt(ai) - tzgt(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzgt(ai - 1)
                                    yzpdt = (tzpt(ai) - tzpt(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzpt(ai - 1)
                                    yzkds = (tzks(ai) - tzks(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzks(ai - 1)
                                    yzgds = (tzgs(ai) - tzgs(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzgs(ai - 1)
                                    yzpds = (tzps(ai) - tzps(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzps(ai - 1)
                                    yzkdf = (tzkf(ai) - tzkf(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzkf(ai - 1)
                                    yzgdf = (tzgf(ai) - tzgf(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzgf(ai - 1)
                                    yzpdf = (tzpf(ai) - tzpf(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzpf(ai - 1)
                                    ' The fifth fill tier gets a width and a ratio but no height,
                                    ' because the cascade below never needs a threshold beyond the
                                    ' fourth height.
                                    yzkdv = (tzkv(ai) - tzkv(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzkv(ai - 1)
                                    yzpdv = (tzpv(ai) - tzpv(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzpv(ai - 1)
                                End If
                            Next
                            ' The tier is chosen by a cascade in which each block with a nonzero
                            ' height recomputes it from scratch. So the last nonzero height among
                            ' the first four decides which thresholds count, and every comparison
                            ' is strict. Example: heights 8, 8, 0, 0 with |tw| = 12 give tier 2,
                            ' since 12 > 8 but not > 16.
                            tftj = 1
                            If yzgdo <> 0 Then
                                If Math.Abs(tw) > yzgdo Then
                                    tftj = 2
                                Else : tftj = 1
                                End If
                            End If
                            ' With yzgdt nonzero, this block replaces the earlier result using the
                            ' thresholds yzgdo and yzgdo + yzgdt.
                            If yzgdt <> 0 Then
                                If Math.Abs(tw) > yzgdo + yzgdt Then
                                    tftj = 3
                                ElseIf Math.Abs(tw) > yzgdo Then
                                    tftj = 2
                                Else : tftj = 1
                                End If
                            End If
                            If yzgds <> 0 Then
                                If Math.Abs(tw) > yzgdo + yzgdt + yzgds Then
                                    tftj = 4
                                ElseIf Math.Abs(tw) > yzgdo + yzgdt Then
                                    tftj = 3
                                ElseIf Math.Abs(tw) > yzgdo Then
                                    tftj = 2
                                Else : tftj = 1
                                End If
                            End If
                            ' Only this block can give tier 5, and only when yzgdf is nonzero and
                            ' |tw| exceeds the sum of all four heights.
                            If yzgdf <> 0 Then
                                If Math.Abs(tw) > yzgdo + yzgdt + yzgds + yzgdf Then
                                    tftj = 5
                                ElseIf Math.Abs(tw) > yzgdo + yzgdt + yzgds Then
                                    tftj = 4
                                ElseIf Math.Abs(tw) > yzgdo + yzgdt Then
                                    tftj = 3
                                ElseIf Math.Abs(tw) > yzgdo Then
                                    tftj = 2
                                Else : tftj = 1
                                End If
                            End If
                            ' Each full tier adds its width plus height times ratio, and the tier
                            ' reached adds its width plus the leftover height times its ratio.
                            ' Continuing the example with yzkdo 0, yzpdo 1.5, yzkdt 2 and yzpdt
                            ' 1.75: 0 + 8 × 1.5 + 2 + (12 - 8) × 1.75 = 21.
                            Select Case tftj
                                Case 1
                                    yz = yzkdo + yzpdo * Math.Abs(tw)
                                Case 2
                                    yz = yzkdo + yzpdo * yzgdo + yzkdt + (Math.Abs(tw) - yzgdo) * yzpdt
                                Case 3
                                    yz = yzkdo + yzpdo * yzgdo + yzkdt + yzgdt * yzpdt + yzkds + (Math.Abs(tw) - yzgdo - yzgdt) * yzpds
                                Case 4
                                    yz = yzkdo + yzpdo * yzgdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + (Math.Abs(tw) - yzgdo - yzgdt - yzgds) * yzpdf
                                Case 5
                                    yz = yzkdo + yzpdo * yzgdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + (Math.Abs(tw) - yzgdo - yzgdt - yzgds - yzgdf) * yzpdv
                            End Select
                        Else
                            ' Right-side fill repeats the left-side scheme with the ty tables over
                            ' tyi intervals.
                            For ai = 1 To tyi
                                If k >= tyk(ai - 1) And k <= tyk(ai) Then
                                    yzkdo = (tyko(ai) - tyko(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tyko(ai - 1)
                                    yzgdo = (tygo(ai) - tygo(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tygo(ai - 1)
                                    yzpdo = (typo(ai) - typo(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + typo(ai - 1)
                                    yzkdt = (tykt(ai) - tykt(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tykt(ai - 1)
                                    yzgdt = (tygt(ai) - tygt(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tygt(ai - 1)
                                    yzpdt = (typt(ai) - typt(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + typt(ai - 1)
                                    yzkds = (tyks(ai) - tyks(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tyks(ai - 1)
                                    yzgds = (tygs(ai) - tygs(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tygs(ai - 1)
                                    yzpds = (typs(ai) - typs(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + typs(ai - 1)
                                    yzkdf = (tykf(ai) - tykf(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tykf(ai - 1)
                                    yzgdf = (tygf(ai) - tygf(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tygf(ai - 1)
                                    yzpdf = (typf(ai) - typf(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + typf(ai - 1)
                                    yzkdv = (tykv(ai) - tykv(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tykv(ai - 1)
                                    yzpdv = (typv(ai) - typv(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + typv(ai - 1)
                                End If
                            Next
                            ' Because every test is strict, a |tw| exactly equal to a cumulative
                            ' height stays in the lower tier. Heights 6 and 4 with |tw| = 10 give
                            ' tier 2, not tier 3.
                            tftj = 1
                            If yzgdo <> 0 Then
                                If Math.Abs(tw) > yzgdo Then
                                    tftj = 2
                                Else : tftj = 1
                                End If
                            End If
                            If yzgdt <> 0 Then
                                If Math.Abs(tw) > yzgdo + yzgdt Then
                                    tftj = 3
                                ElseIf Math.Abs(tw) > yzgdo Then
                                    tftj = 2
                                Else : tftj = 1
                                End If
                            End If
                            If yzgds <> 0 Then
                                If Math.Abs(tw) > yzgdo + yzgdt + yzgds Then
                                    tftj = 4
                                ElseIf Math.Abs(tw) > yzgdo + yzgdt Then
                                    tftj = 3
                                ElseIf Math.Abs(tw) > yzgdo Then
                                    tftj = 2
                                Else : tftj = 1
                                End If
                            End If
                            If yzgdf <> 0 Then
                                If Math.Abs(tw) > yzgdo + yzgdt + yzgds + yzgdf Then
                                    tftj = 5
                                ElseIf Math.Abs(tw) > yzgdo + yzgdt + yzgds Then
                                    tftj = 4
                                ElseIf Math.Abs(tw) > yzgdo + yzgdt Then
                                    tftj = 3
                                ElseIf Math.Abs(tw) > yzgdo Then
                                    tftj = 2
                                Else : tftj = 1
                                End If
                            End If
                            ' Tier 3 example: widths 1, 2, 2, heights 6, 4 and ratios 1.5, 1.5,
                            ' 1.75 with |tw| = 12 give 1 + 9 + 2 + 6 + 2 + 2 × 1.75 = 23.5.
                            Select Case tftj
                                Case 1
                                    yz = yzkdo + yzpdo * Math.Abs(tw)
                                Case 2
                                    yz = yzkdo + yzpdo * yzgdo + yzkdt + (Math.Abs(tw) - yzgdo) * yzpdt
                                Case 3
                                    yz = yzkdo + yzpdo * yzgdo + yzkdt + yzgdt * yzpdt + yzkds + (Math.Abs(tw) - yzgdo - yzgdt) * yzpds
                                Case 4
                                    yz = yzkdo + yzpdo * yzgdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + (Math.Abs(tw) - yzgdo - yzgdt - yzgds) * yzpdf
                                Case 5
                                    yz = yzkdo + yzpdo * yzgdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + (Math.Abs(tw) - yzgdo - yzgdt - yzgds - yzgdf) * yzpdv
                            End Select
                        End If
                    Else
                        ' Left-side cut uses the wz tables over wzi intervals and has ten tiers.
                        ' The tenth tier has only a width and a ratio.
                        If bdstyh < 0 Then  '左侧挖方
                            For ai = 1 To wzi
                                If k >= wzk(ai - 1) And k <= wzk(ai) Then
                                    yzkdo = (wzko(ai) - wzko(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzko(ai - 1)
                                    yzgdo = (wzgo(ai) - wzgo(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgo(ai - 1)
                                    yzpdo = (wzpo(ai) - wzpo(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpo(ai - 1)
                                    yzkdt = (wzkt(ai) - wzkt(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzkt(ai - 1)
                                    yzgdt = (wzgt(ai) - wzgt(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgt(ai - 1)
                                    yzpdt = (wzpt(ai) - wzpt(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpt(ai - 1)
                                    yzkds = (wzks(ai) - wzks(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzks(ai - 1)
                                    yzgds = (wzgs(ai) - wzgs(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgs(ai - 1)
                                    yzpds = (wzps(ai) - wzps(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzps(ai - 1)
                                    yzkdf = (wzkf(ai) - wzkf(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzkf(ai - 1)
                                    yzgdf = (wzgf(ai) - wzgf(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgf(ai - 1)
                                    yzpdf = (wzpf(ai) - wzpf(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpf(ai - 1)
                                    yzkdv = (wzkv(ai) - wzkv(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzkv(ai - 1)
                                    yzgdv = (wzgv(ai) - wzgv(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgv(ai - 1)
                                    yzpdv = (wzpv(ai) - wzpv(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpv(ai - 1)
                                    yzkdx = (wzkx(ai) - wzkx(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzkx(ai - 1)
                                    yzgdx = (wzgx(ai) - wzgx(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgx(ai - 1)
                                    yzpdx = (wzpx(ai) - wzpx(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpx(ai - 1)
                                    yzkde = (wzke(ai) - wzke(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzke(ai - 1)
                                    yzgde = (wzge(ai) - wzge(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzge(ai - 1)
                                    yzpde = (wzpe(ai) - wzpe(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpe(ai - 1)
                                    yzkdh = (wzkh(ai) - wzkh(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzkh(ai - 1)
                                    yzgdh = (wzgh(ai) - wzgh(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgh(ai - 1)
                                    yzpdh = (wzph(ai) - wzph(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzph(ai - 1)
                                    yzkdn = (wzkn(ai) - wzkn(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzkn(ai - 1)
                                    yzgdn = (wzgn(ai) - wzgn(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgn(ai - 1)
                                    yzpdn = (wzpn(ai) - wzpn(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpn(ai - 1)
                                    yzkdz = (wzkz(ai) - wzkz(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzkz(ai - 1)
                                    yzpdz = (wzpz(ai) - wzpz(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpz(ai - 1)
                                End If
                            Next
                            ' The cut cascade compares tw itself, which is zero or positive here,
                            ' and applies the same last-nonzero-height rule over nine heights. A
                            ' zero height between nonzero ones still counts in the sums: heights
                            ' 6, 0, 6 with tw = 10 give tier 3, because 10 > 6 + 0.
                            wftj = 1
                            If yzgdo <> 0 Then
                                If tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            If yzgdt <> 0 Then
                                If tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            If yzgds <> 0 Then
                                If tw > yzgdo + yzgdt + yzgds Then
                                    wftj = 4
                                ElseIf tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            If yzgdf <> 0 Then
                                If tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                    wftj = 5
                                ElseIf tw > yzgdo + yzgdt + yzgds Then
                                    wftj = 4
                                ElseIf tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            ' Blocks from here on add one threshold each, using heights v, x, e, h
                            ' and n in that order for tiers 6 to 10.
                            If yzgdv <> 0 Then
                                If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                    wftj = 6
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                    wftj = 5
                                ElseIf tw > yzgdo + yzgdt + yzgds Then
                                    wftj = 4
                                ElseIf tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            If yzgdx <> 0 Then
                                If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                    wftj = 7
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                    wftj = 6
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                    wftj = 5
                                ElseIf tw > yzgdo + yzgdt + yzgds Then
                                    wftj = 4
                                ElseIf tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            If yzgde <> 0 Then
                                If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde Then
                                    wftj = 8
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                    wftj = 7
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                    wftj = 6
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                    wftj = 5
                                ElseIf tw > yzgdo + yzgdt + yzgds Then
                                    wftj = 4
                                ElseIf tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            If yzgdh <> 0 Then
                                If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde + yzgdh Then
                                    wftj = 9
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde Then
                                    wftj = 8
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                    wftj = 7
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                    wftj = 6
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                    wftj = 5
                                ElseIf tw > yzgdo + yzgdt + yzgds Then
                                    wftj = 4
                                ElseIf tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            If yzgdn <> 0 Then
                                If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde + yzgdh + yzgdn Then
                                    wftj = 10
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde + yzgdh Then
                                    wftj = 9
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde Then
                                    wftj = 8
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                    wftj = 7
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                    wftj = 6
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                    wftj = 5
                                ElseIf tw > yzgdo + yzgdt + yzgds Then
                                    wftj = 4
                                ElseIf tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            ' In the example above, tier 3 gives yzkdo + 6 × yzpdo + yzkdt + 0 +
                            ' yzkds + (10 - 6) × yzpds, so the zero-height second tier still adds
                            ' its width.
                            Select Case wftj
                                Case 1
                                    yz = yzkdo + yzpdo * tw
                                Case 2
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + (tw - yzgdo) * yzpdt
                                Case 3
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + (tw - yzgdo - yzgdt) * yzpds
                                Case 4
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + (tw - yzgdo - yzgdt - yzgds) * yzpdf
                                Case 5
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + (tw - yzgdo - yzgdt - yzgds - yzgdf) * yzpdv
                                Case 6
                                    ' Tier 6 adds the fifth tier in full (yzkdv plus yzgdv ×
                                    ' yzpdv), then the sixth tier's width yzkdx plus the remaining
                                    ' height on yzpdx.
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv) * yzpdx
                                Case 7
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx) * yzpde
                                Case 8
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + yzgde * yzpde + yzkdh + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx - yzgde) * yzpdh
                                Case 9
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + yzgde * yzpde + yzkdh + yzgdh * yzpdh + yzkdn + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx - yzgde - yzgdh) * yzpdn
                                Case 10
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + yzgde * yzpde + yzkdh + yzgdh * yzpdh + yzkdn + yzgdn * yzpdn + yzkdz + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx - yzgde - yzgdh - yzgdn) * yzpdz
                            End Select
                        Else
                            ' Right-side cut mirrors the left side with the wy tables over wyi
                            ' intervals.
                            For ai = 1 To wyi
                                If k >= wyk(ai - 1) And k <= wyk(ai) Then
                                    yzkdo = (wyko(ai) - wyko(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wyko(ai - 1)
                                    yzgdo = (wygo(ai) - wygo(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygo(ai - 1)
                                    yzpdo = (wypo(ai) - wypo(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wypo(ai - 1)
                                    yzkdt = (wykt(ai) - wykt(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wykt(ai - 1)
                                    yzgdt = (wygt(ai) - wygt(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygt(ai - 1)
                                    yzpdt = (wypt(ai) - wypt(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wypt(ai - 1)
                                    yzkds = (wyks(ai) - wyks(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wyks(ai - 1)
                                    yzgds = (wygs(ai) - wygs(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygs(ai - 1)
                                    yzpds = (wyps(ai) - wyps(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wyps(ai - 1)
                                    yzkdf = (wykf(ai) - wykf(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wykf(ai - 1)
                                    yzgdf = (wygf(ai) - wygf(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygf(ai - 1)
                                    yzpdf = (wypf(ai) - wypf(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wypf(ai - 1)
                                    yzkdv = (wykv(ai) - wykv(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wykv(ai - 1)
                                    yzgdv = (wygv(ai) - wygv(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygv(ai - 1)
                                    yzpdv = (wypv(ai) - wypv(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wypv(ai - 1)
                                    yzkdx = (wykx(ai) - wykx(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wykx(ai - 1)
                                    yzgdx = (wygx(ai) - wygx(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygx(ai - 1)
                                    yzpdx = (wypx(ai) - wypx(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wypx(ai - 1)
                                    yzkde = (wyke(ai) - wyke(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wyke(ai - 1)
                                    yzgde = (wyge(ai) - wyge(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wyge(ai - 1)
                                    yzpde = (wype(ai) - wype(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wype(ai - 1)
                                    yzkdh = (wykh(ai) - wykh(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wykh(ai - 1)
                                    yzgdh = (wygh(ai) - wygh(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygh(ai - 1)
                                    yzpdh = (wyph(ai) - wyph(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wyph(ai - 1)
                                    yzkdn = (wykn(ai) - wykn(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wykn(ai - 1)
                                    yzgdn = (wygn(ai) - wygn(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygn(ai - 1)
                                    yzpdn = (wypn(ai) - wypn(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wypn(ai - 1)
                                    yzkdz = (wykz(ai) - wykz(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wykz(ai - 1)
                                    yzpdz = (wypz(ai) - wypz(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wypz(ai - 1)
                                End If
                            Next
                            ' Tier 10 can be reached only when yzgdn is nonzero, and tier 9 only
                            ' when yzgdh or yzgdn is nonzero; the same pattern holds down to tier
                            ' 2.
                            wftj = 1
                            If yzgdo <> 0 Then
                                If tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            If yzgdt <> 0 Then
                                If tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            If yzgds <> 0 Then
                                If tw > yzgdo + yzgdt + yzgds Then
                                    wftj = 4
                                ElseIf tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            If yzgdf <> 0 Then
                                If tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                    wftj = 5
                                ElseIf tw > yzgdo + yzgdt + yzgds Then
                                    wftj = 4
                                ElseIf tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            If yzgdv <> 0 Then
                                If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                    wftj = 6
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                    wftj = 5
                                ElseIf tw > yzgdo + yzgdt + yzgds Then
                                    wftj = 4
                                ElseIf tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            If yzgdx <> 0 Then
                                If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                    wftj = 7
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                    wftj = 6
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                    wftj = 5
                                ElseIf tw > yzgdo + yzgdt + yzgds Then
                                    wftj = 4
                                ElseIf tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            If yzgde <> 0 Then
                                If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde Then
                                    wftj = 8
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                    wftj = 7
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                    wftj = 6
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                    wftj = 5
                                ElseIf tw > yzgdo + yzgdt + yzgds Then
                                    wftj = 4
                                ElseIf tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            If yzgdh <> 0 Then
                                If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde + yzgdh Then
                                    wftj = 9
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde Then
                                    wftj = 8
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                    wftj = 7
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                    wftj = 6
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                    wftj = 5
                                ElseIf tw > yzgdo + yzgdt + yzgds Then
                                    wftj = 4
                                ElseIf tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            If yzgdn <> 0 Then
                                If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde + yzgdh + yzgdn Then
                                    wftj = 10
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde + yzgdh Then
                                    wftj = 9
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde Then
                                    wftj = 8
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                    wftj = 7
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                    wftj = 6
                                ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                    wftj = 5
                                ElseIf tw > yzgdo + yzgdt + yzgds Then
                                    wftj = 4
                                ElseIf tw > yzgdo + yzgdt Then
                                    wftj = 3
                                ElseIf tw > yzgdo Then
                                    wftj = 2
                                Else : wftj = 1
                                End If
                            End If
                            ' Tier 1 example: yzkdo 0.5, yzpdo 1 and tw 3 give yz = 3.5.
                            Select Case wftj
                                Case 1
                                    yz = yzkdo + yzpdo * tw
                                Case 2
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + (tw - yzgdo) * yzpdt
                                Case 3
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + (tw - yzgdo - yzgdt) * yzpds
                                Case 4
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + (tw - yzgdo - yzgdt - yzgds) * yzpdf
                                Case 5
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + (tw - yzgdo - yzgdt - yzgds - yzgdf) * yzpdv
                                Case 6
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv) * yzpdx
                                Case 7
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx) * yzpde
                                Case 8
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + yzgde * yzpde + yzkdh + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx - yzgde) * yzpdh
                                Case 9
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + yzgde * yzpde + yzkdh + yzgdh * yzpdh + yzkdn + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx - yzgde - yzgdh) * yzpdn
                                Case 10
                                    yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + yzgde * yzpde + yzkdh + yzgdh * yzpdh + yzkdn + yzgdn * yzpdn + yzkdz + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx - yzgde - yzgdh - yzgdn) * yzpdz
                            End Select
                        End If
                    End If
                    ' yz and the shift are rounded to thousandths with Math.Floor, which matches
                    ' Int for these Double values. An |offset| of 25.3 with yz 21.0 gives btwc
                    ' 4.3.
                    yz = Math.Floor((yz + 0.0005) * 1000) / 1000
                    btwc = Math.Abs(bdstyh) - yz
                    btwc = Math.Floor((btwc + 0.0005) * 1000) / 1000
                    ' A zero or positive btwc is shown with 内移, a negative one with 外移 and its
                    ' magnitude. With |offset| 18 and yz 21 the box reads 外移 and 3.
                    If btwc >= 0 Then
                        frmMain.txtFsyz.Text = "内移" & intXS(btwc) & "米"
                    Else
                        frmMain.txtFsyz.Text = "外移" & intXS(Math.Abs(btwc)) & "米"
                    End If
                    ' Leaving here keeps i within its budget, so the message after the loop is not
                    ' shown.
                    Exit Do
                ElseIf bx = 0 Then
                    ' When bx = 0 the bearing is 90 or -90 by the sign of by. by cannot be zero
                    ' here, because that case left through the branch above.
                    bsy = 90 * by / Math.Abs(by)
                Else
                    ' This uses the same half-plane rule as the segment scan: 180 is added when bx
                    ' is negative.
                    bsy = 90 * (1 - bx / Math.Abs(bx)) + Math.Atan(by / bx) * 180 / Math.PI
                End If
                ' Bearings from the arctangent can start at -90, so adding 360 puts them in [0,
                ' 360); for example, -53.13 becomes 306.87.
                If bsy < 0 Then bsy = bsy + 360
                ' blx is the cosine of the angle between the bearing and the current tangent o,
                ' that is, the share of the distance that lies along the tangent.
                blx = Math.Cos((bsy - o) * Math.PI / 180)
                If blx < 0 Then
                    ' For angles between 120 and 240 degrees (cosine below -0.5) the cosine is
                    ' made positive, so the step goes forward instead of back; between 90 and 120
                    ' degrees the step still goes back. Example: o = 0 and bsy = 150 give -0.866,
                    ' used as 0.866; bsy = 100 gives -0.174, which is kept.
                    If blx < -0.5 Then    '处理转角为钝角的问题
                        blx = Math.Abs(blx)
                    End If
                End If
                ' Example: a distance of 10 with bsy - o = 30 moves k by 8.660 and leaves an
                ' offset of 10 × sin 30 = 5, which is shown as right.
                k = k + bdstyh * blx  '沿切线方向推算里程
                bdstyh = bdstyh * Math.Sin((bsy - o) * Math.PI / 180)
                '-------------------------求出fx,fy方向角
                tempTfh = (bdstyh) / Math.Abs(bdstyh)  '记录左右方向
                ' bfwj measures the bearing against the segment's start azimuth fwj, not the
                ' current tangent o, and passes through DMS before the threshold test.
                bfwj = DMS(Math.Abs(bsy - DEG(fwj)))
                ' A chainage past the alignment's last point is pulled back to the end chainage
                ' less the absolute offset, and jl is set to 0.
                If k > slc(zbiii) Then
                    k = slc(zbiii) - Math.Abs(bdstyh)
                    jl = 0
                End If
                ' A pass counts as converged when offset × cos(bsy - o) is under 0.002, which
                ' happens as the point comes nearly square to the tangent. Example: an offset of
                ' 20 at 89.99 degrees gives 0.0035 and another pass; at 89.995 degrees it gives
                ' 0.00175.
                If Math.Abs(bdstyh * Math.Cos((bsy - o) * Math.PI / 180)) < 0.002 Then
                    ' With bfwj at or below 1, the final chainage goes to lc and to pdqx together
                    ' with the signed offset. The loop then ends without this routine writing any
                    ' box itself.
                    If bfwj <= 1 Then
                        lc = k
                        pdqx(k, 0, bdstyh)
                    Else
                        ' Unlike the by = 0 branch, k and the offset are rounded here before use,
                        ' so the elevation and the slope tables see the rounded chainage. The
                        ' offset is already signed and needs no tempTfh.
                        k = Int((k + 0.0005) * 1000) / 1000 : bdstyh = Int((bdstyh + 0.0005) * 1000) / 1000
                        ' bcurlcf is free once the segment scan is done and serves as the
                        ' chain-break copy, so k stays continuous.
                        bcurlcf = k '临时记录k
                        '断链处理
                        If bDl = True Then
                            ' The same chain-break rule applies here. With dlq = 2000, dlz = 2050
                            ' and dlc = -50, the first range (2100, 2050] is empty, so only
                            ' chainages beyond 2000 change, each by -50.
                            For ai = 0 To ddd
                                If bcurlcf > dlz(ai) - dlc(ai) And bcurlcf <= dlq(ai) - dlc(ai) Then
                                    bcurlcf = bcurlcf + dlc(ai)
                                    ahh = 1
                                End If
                                If bcurlcf > dlq(ai) Then bcurlcf = bcurlcf + dlc(ai)
                            Next
                        End If
                        If ahh = 0 Then
                            frmMain.txtFslc.Text = strLc(bcurlcf)
                        Else
                            frmMain.txtFslc.Text = "-" & strLc(bcurlcf)
                        End If

                        ' Left and right follow the sign of the rounded offset, so an offset that
                        ' rounds to 0.000 shows 中.
                        If bdstyh < 0 Then
                            frmMain.txtFspj.Text = "左" & intXS(Math.Abs(bdstyh)) & "米"
                        ElseIf bdstyh > 0 Then
                            frmMain.txtFspj.Text = "右" & intXS(bdstyh) & "米"
                        Else
                            frmMain.txtFspj.Text = "中"
                        End If
                        '计算路基设计高程
                        If glc(0) <> glc(1) Then  '高低路肩
                            ' jsgc receives the rounded chainage and the signed offset, and is not
                            ' called when glc(0) equals glc(1).
                            bfsgc = jsgc(k, bdstyh)
                        Else
                            bfsgc = 0
                        End If
                        ' Thickness is handled as in the first branch. Leaving on a non-numeric
                        ' entry still leaves the chainage and offset boxes updated.
                        If frmMain.txtFslmhd.Text.Trim() <> "" Then '求出路面厚度bjd
                            If Not IsNumeric(frmMain.txtFslmhd.Text.Trim()) Then
                                MsgBox("路面厚度必须为数字！", MsgBoxStyle.OkOnly, "提示")
                                Exit Sub
                            Else
                                bjd = CDbl(frmMain.txtFslmhd.Text)   'bjd路面厚度
                            End If
                        Else : bjd = 0
                        End If
                        ' Example: an elevation of 56.7894 less a thickness of 0.3 gives 56.4894,
                        ' rounded to 56.489.
                        bfsgc = bfsgc - bjd
                        bfsgc = Int((bfsgc + 0.0005) * 1000) / 1000

                        frmMain.txtFssjgc.Text = intXS(bfsgc)    '路面厚度影响设计高程

                        ' This tw is the displayed cut/fill height. With cgc 55.0 and a design of
                        ' 56.489 it is -1.489 and is shown with 填.
                        tw = cgc - bfsgc '填挖高度
                        tw = Int((tw + 0.0005) * 1000) / 1000
                        If tw >= 0 Then  '显示填挖高度
                            frmMain.txtTwgd.Text = "挖" & intXS(tw) & "米"
                        Else
                            frmMain.txtTwgd.Text = "填" & intXS(Math.Abs(tw)) & "米"
                        End If


                        If glc(0) <> glc(1) Then '高低路肩
                            tw = cgc - jsgc(k, Math.Sign(bdstyh) * 10000)
                        Else
                            tw = 0
                        End If
                        '计算边坡宽度yz
                        tw = cgc - (bfsgc + bjd) '不管是挖土还是填土都是从原地面开始计算宽度yzkd+高度，原地面=设计高程+填挖土高度（在计算设计高程时已考虑路面厚度，即，路基设计高程不含路面厚度）
                        ' Fill or cut is decided from the thickness-added tw just above, together
                        ' with the rounded k and offset of this branch.
                        If tw < 0 Then
                            If bdstyh < 0 Then  '左侧填方
                                ' If tzi is 0 the loop body never runs, and every yz value stays
                                ' as it was before the call.
                                For ai = 1 To tzi
                                    If k >= tzk(ai - 1) And k <= tzk(ai) Then
                                        yzkdo = (tzko(ai) - tzko(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzko(ai - 1)
                                        yzgdo = (tzgo(ai) - tzgo(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzgo(ai - 1)
                                        yzpdo = (tzpo(ai) - tzpo(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzpo(ai - 1)
                                        yzkdt = (tzkt(ai) - tzkt(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzkt(ai - 1)
                                        yzgdt = (tzgt(ai) - tzgt(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzgt(ai - 1)
                                        yzpdt = (tzpt(ai) - tzpt(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzpt(ai - 1)
                                        yzkds = (tzks(ai) - tzks(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzks(ai - 1)
                                        yzgds = (tzgs(ai) - tzgs(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzgs(ai - 1)
                                        yzpds = (tzps(ai) - tzps(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzps(ai - 1)
                                        yzkdf = (tzkf(ai) - tzkf(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzkf(ai - 1)
                                        yzgdf = (tzgf(ai) - tzgf(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzgf(ai - 1)
                                        yzpdf = (tzpf(ai) - tzpf(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzpf(ai - 1)
                                        yzkdv = (tzkv(ai) - tzkv(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzkv(ai - 1)
                                        yzpdv = (tzpv(ai) - tzpv(ai - 1)) / (tzk(ai) - tzk(ai - 1)) * (k - tzk(ai - 1)) + tzpv(ai - 1)
                                    End If
                                Next
                                ' Cascade example with all four heights 5 and |tw| = 21: since 21
                                ' > 20, the result is tier 5, the open-ended tier that uses yzkdv
                                ' and yzpdv.
                                tftj = 1
                                If yzgdo <> 0 Then
                                    If Math.Abs(tw) > yzgdo Then
                                        tftj = 2
                                    Else : tftj = 1
                                    End If
                                End If
                                If yzgdt <> 0 Then
                                    If Math.Abs(tw) > yzgdo + yzgdt Then
                                        tftj = 3
                                    ElseIf Math.Abs(tw) > yzgdo Then
                                        tftj = 2
                                    Else : tftj = 1
                                    End If
                                End If
                                If yzgds <> 0 Then
                                    If Math.Abs(tw) > yzgdo + yzgdt + yzgds Then
                                        tftj = 4
                                    ElseIf Math.Abs(tw) > yzgdo + yzgdt Then
                                        tftj = 3
                                    ElseIf Math.Abs(tw) > yzgdo Then
                                        tftj = 2
                                    Else : tftj = 1
                                    End If
                                End If
                                If yzgdf <> 0 Then
                                    If Math.Abs(tw) > yzgdo + yzgdt + yzgds + yzgdf Then
                                        tftj = 5
                                    ElseIf Math.Abs(tw) > yzgdo + yzgdt + yzgds Then
                                        tftj = 4
                                    ElseIf Math.Abs(tw) > yzgdo + yzgdt Then
                                        tftj = 3
                                    ElseIf Math.Abs(tw) > yzgdo Then
                                        tftj = 2
                                    Else : tftj = 1
                                    End If
                                End If
                                ' Tier 5 example with all widths 1, all heights 5, all ratios 1.5
                                ' and |tw| = 21: four full tiers give 4 × (1 + 7.5) = 34, plus 1 +
                                ' 1 × 1.5, so yz = 36.5.
                                Select Case tftj
                                    Case 1
                                        yz = yzkdo + yzpdo * Math.Abs(tw)
                                    Case 2
                                        yz = yzkdo + yzpdo * yzgdo + yzkdt + (Math.Abs(tw) - yzgdo) * yzpdt
                                    Case 3
                                        yz = yzkdo + yzpdo * yzgdo + yzkdt + yzgdt * yzpdt + yzkds + (Math.Abs(tw) - yzgdo - yzgdt) * yzpds
                                    Case 4
                                        yz = yzkdo + yzpdo * yzgdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + (Math.Abs(tw) - yzgdo - yzgdt - yzgds) * yzpdf
                                    Case 5
                                        yz = yzkdo + yzpdo * yzgdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + (Math.Abs(tw) - yzgdo - yzgdt - yzgds - yzgdf) * yzpdv
                                End Select
                            Else
                                ' Right fill at the rounded chainage uses the ty tables, and a
                                ' point whose rounded offset is exactly 0 lands here.
                                For ai = 1 To tyi
                                    If k >= tyk(ai - 1) And k <= tyk(ai) Then
                                        yzkdo = (tyko(ai) - tyko(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tyko(ai - 1)
                                        yzgdo = (tygo(ai) - tygo(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tygo(ai - 1)
                                        yzpdo = (typo(ai) - typo(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + typo(ai - 1)
                                        yzkdt = (tykt(ai) - tykt(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tykt(ai - 1)
                                        yzgdt = (tygt(ai) - tygt(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tygt(ai - 1)
                                        yzpdt = (typt(ai) - typt(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + typt(ai - 1)
                                        yzkds = (tyks(ai) - tyks(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tyks(ai - 1)
                                        yzgds = (tygs(ai) - tygs(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tygs(ai - 1)
                                        yzpds = (typs(ai) - typs(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + typs(ai - 1)
                                        yzkdf = (tykf(ai) - tykf(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tykf(ai - 1)
                                        yzgdf = (tygf(ai) - tygf(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tygf(ai - 1)
                                        yzpdf = (typf(ai) - typf(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + typf(ai - 1)
                                        yzkdv = (tykv(ai) - tykv(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + tykv(ai - 1)
                                        yzpdv = (typv(ai) - typv(ai - 1)) / (tyk(ai) - tyk(ai - 1)) * (k - tyk(ai - 1)) + typv(ai - 1)
                                    End If
                                Next
                                ' If every height is zero the cascade leaves tier 1, so yz = yzkdo
                                ' + yzpdo × |tw| however large |tw| is.
                                tftj = 1
                                If yzgdo <> 0 Then
                                    If Math.Abs(tw) > yzgdo Then
                                        tftj = 2
                                    Else : tftj = 1
                                    End If
                                End If
                                If yzgdt <> 0 Then
                                    If Math.Abs(tw) > yzgdo + yzgdt Then
                                        tftj = 3
                                    ElseIf Math.Abs(tw) > yzgdo Then
                                        tftj = 2
                                    Else : tftj = 1
                                    End If
                                End If
                                If yzgds <> 0 Then
                                    If Math.Abs(tw) > yzgdo + yzgdt + yzgds Then
                                        tftj = 4
                                    ElseIf Math.Abs(tw) > yzgdo + yzgdt Then
                                        tftj = 3
                                    ElseIf Math.Abs(tw) > yzgdo Then
                                        tftj = 2
                                    Else : tftj = 1
                                    End If
                                End If
                                If yzgdf <> 0 Then
                                    If Math.Abs(tw) > yzgdo + yzgdt + yzgds + yzgdf Then
                                        tftj = 5
                                    ElseIf Math.Abs(tw) > yzgdo + yzgdt + yzgds Then
                                        tftj = 4
                                    ElseIf Math.Abs(tw) > yzgdo + yzgdt Then
                                        tftj = 3
                                    ElseIf Math.Abs(tw) > yzgdo Then
                                        tftj = 2
                                    Else : tftj = 1
                                    End If
                                End If
                                Select Case tftj
                                    Case 1
                                        yz = yzkdo + yzpdo * Math.Abs(tw)
                                    Case 2
                                        yz = yzkdo + yzpdo * yzgdo + yzkdt + (Math.Abs(tw) - yzgdo) * yzpdt
                                    Case 3
                                        yz = yzkdo + yzpdo * yzgdo + yzkdt + yzgdt * yzpdt + yzkds + (Math.Abs(tw) - yzgdo - yzgdt) * yzpds
                                    Case 4
                                        yz = yzkdo + yzpdo * yzgdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + (Math.Abs(tw) - yzgdo - yzgdt - yzgds) * yzpdf
                                    Case 5
                                        yz = yzkdo + yzpdo * yzgdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + (Math.Abs(tw) - yzgdo - yzgdt - yzgds - yzgdf) * yzpdv
                                End Select
                            End If
                        Else
                            ' Left cut at the rounded chainage takes all nine heights and all ten
                            ' widths and ratios from the wz tables.
                            If bdstyh < 0 Then  '左侧挖方
                                For ai = 1 To wzi
                                    If k >= wzk(ai - 1) And k <= wzk(ai) Then
                                        yzkdo = (wzko(ai) - wzko(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzko(ai - 1)
                                        yzgdo = (wzgo(ai) - wzgo(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgo(ai - 1)
                                        yzpdo = (wzpo(ai) - wzpo(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpo(ai - 1)
                                        yzkdt = (wzkt(ai) - wzkt(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzkt(ai - 1)
                                        yzgdt = (wzgt(ai) - wzgt(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgt(ai - 1)
                                        yzpdt = (wzpt(ai) - wzpt(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpt(ai - 1)
                                        yzkds = (wzks(ai) - wzks(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzks(ai - 1)
                                        yzgds = (wzgs(ai) - wzgs(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgs(ai - 1)
                                        yzpds = (wzps(ai) - wzps(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzps(ai - 1)
                                        yzkdf = (wzkf(ai) - wzkf(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzkf(ai - 1)
                                        yzgdf = (wzgf(ai) - wzgf(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgf(ai - 1)
                                        yzpdf = (wzpf(ai) - wzpf(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpf(ai - 1)
                                        yzkdv = (wzkv(ai) - wzkv(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzkv(ai - 1)
                                        yzgdv = (wzgv(ai) - wzgv(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgv(ai - 1)
                                        yzpdv = (wzpv(ai) - wzpv(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpv(ai - 1)
                                        yzkdx = (wzkx(ai) - wzkx(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzkx(ai - 1)
                                        yzgdx = (wzgx(ai) - wzgx(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgx(ai - 1)
                                        yzpdx = (wzpx(ai) - wzpx(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpx(ai - 1)
                                        yzkde = (wzke(ai) - wzke(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzke(ai - 1)
                                        yzgde = (wzge(ai) - wzge(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzge(ai - 1)
                                        yzpde = (wzpe(ai) - wzpe(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpe(ai - 1)
                                        yzkdh = (wzkh(ai) - wzkh(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzkh(ai - 1)
                                        yzgdh = (wzgh(ai) - wzgh(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgh(ai - 1)
                                        yzpdh = (wzph(ai) - wzph(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzph(ai - 1)
                                        yzkdn = (wzkn(ai) - wzkn(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzkn(ai - 1)
                                        yzgdn = (wzgn(ai) - wzgn(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzgn(ai - 1)
                                        yzpdn = (wzpn(ai) - wzpn(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpn(ai - 1)
                                        yzkdz = (wzkz(ai) - wzkz(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzkz(ai - 1)
                                        yzpdz = (wzpz(ai) - wzpz(ai - 1)) / (wzk(ai) - wzk(ai - 1)) * (k - wzk(ai - 1)) + wzpz(ai - 1)
                                    End If
                                Next
                                ' Example: heights of 2 for all nine tiers with tw = 19 give tier
                                ' 10, since 19 > 18.
                                wftj = 1
                                If yzgdo <> 0 Then
                                    If tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgdt <> 0 Then
                                    If tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgds <> 0 Then
                                    If tw > yzgdo + yzgdt + yzgds Then
                                        wftj = 4
                                    ElseIf tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgdf <> 0 Then
                                    If tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                        wftj = 5
                                    ElseIf tw > yzgdo + yzgdt + yzgds Then
                                        wftj = 4
                                    ElseIf tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgdv <> 0 Then
                                    If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                        wftj = 6
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                        wftj = 5
                                    ElseIf tw > yzgdo + yzgdt + yzgds Then
                                        wftj = 4
                                    ElseIf tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgdx <> 0 Then
                                    If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                        wftj = 7
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                        wftj = 6
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                        wftj = 5
                                    ElseIf tw > yzgdo + yzgdt + yzgds Then
                                        wftj = 4
                                    ElseIf tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgde <> 0 Then
                                    If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde Then
                                        wftj = 8
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                        wftj = 7
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                        wftj = 6
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                        wftj = 5
                                    ElseIf tw > yzgdo + yzgdt + yzgds Then
                                        wftj = 4
                                    ElseIf tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgdh <> 0 Then
                                    If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde + yzgdh Then
                                        wftj = 9
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde Then
                                        wftj = 8
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                        wftj = 7
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                        wftj = 6
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                        wftj = 5
                                    ElseIf tw > yzgdo + yzgdt + yzgds Then
                                        wftj = 4
                                    ElseIf tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgdn <> 0 Then
                                    If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde + yzgdh + yzgdn Then
                                        wftj = 10
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde + yzgdh Then
                                        wftj = 9
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde Then
                                        wftj = 8
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                        wftj = 7
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                        wftj = 6
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                        wftj = 5
                                    ElseIf tw > yzgdo + yzgdt + yzgds Then
                                        wftj = 4
                                    ElseIf tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                ' Tier 10 counts nine full tiers and puts the remaining height, 1
                                ' in that example, on the yzpdz ratio.
                                Select Case wftj
                                    Case 1
                                        yz = yzkdo + yzpdo * tw
                                    Case 2
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + (tw - yzgdo) * yzpdt
                                    Case 3
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + (tw - yzgdo - yzgdt) * yzpds
                                    Case 4
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + (tw - yzgdo - yzgdt - yzgds) * yzpdf
                                    Case 5
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + (tw - yzgdo - yzgdt - yzgds - yzgdf) * yzpdv
                                    Case 6
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv) * yzpdx
                                    Case 7
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx) * yzpde
                                    Case 8
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + yzgde * yzpde + yzkdh + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx - yzgde) * yzpdh
                                    Case 9
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + yzgde * yzpde + yzkdh + yzgdh * yzpdh + yzkdn + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx - yzgde - yzgdh) * yzpdn
                                    Case 10
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + yzgde * yzpde + yzkdh + yzgdh * yzpdh + yzkdn + yzgdn * yzpdn + yzkdz + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx - yzgde - yzgdh - yzgdn) * yzpdz
                                End Select
                            Else
                                ' wyi counts intervals, so the wy arrays are read at indices 0
                                ' through wyi.
                                For ai = 1 To wyi
                                    If k >= wyk(ai - 1) And k <= wyk(ai) Then
                                        yzkdo = (wyko(ai) - wyko(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wyko(ai - 1)
                                        yzgdo = (wygo(ai) - wygo(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygo(ai - 1)
                                        yzpdo = (wypo(ai) - wypo(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wypo(ai - 1)
                                        yzkdt = (wykt(ai) - wykt(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wykt(ai - 1)
                                        yzgdt = (wygt(ai) - wygt(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygt(ai - 1)
                                        yzpdt = (wypt(ai) - wypt(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wypt(ai - 1)
                                        yzkds = (wyks(ai) - wyks(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wyks(ai - 1)
                                        yzgds = (wygs(ai) - wygs(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygs(ai - 1)
                                        yzpds = (wyps(ai) - wyps(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wyps(ai - 1)
                                        yzkdf = (wykf(ai) - wykf(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wykf(ai - 1)
                                        yzgdf = (wygf(ai) - wygf(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygf(ai - 1)
                                        yzpdf = (wypf(ai) - wypf(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wypf(ai - 1)
                                        yzkdv = (wykv(ai) - wykv(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wykv(ai - 1)
                                        yzgdv = (wygv(ai) - wygv(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygv(ai - 1)
                                        yzpdv = (wypv(ai) - wypv(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wypv(ai - 1)
                                        yzkdx = (wykx(ai) - wykx(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wykx(ai - 1)
                                        yzgdx = (wygx(ai) - wygx(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygx(ai - 1)
                                        yzpdx = (wypx(ai) - wypx(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wypx(ai - 1)
                                        yzkde = (wyke(ai) - wyke(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wyke(ai - 1)
                                        yzgde = (wyge(ai) - wyge(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wyge(ai - 1)
                                        yzpde = (wype(ai) - wype(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wype(ai - 1)
                                        yzkdh = (wykh(ai) - wykh(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wykh(ai - 1)
                                        yzgdh = (wygh(ai) - wygh(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygh(ai - 1)
                                        yzpdh = (wyph(ai) - wyph(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wyph(ai - 1)
                                        yzkdn = (wykn(ai) - wykn(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wykn(ai - 1)
                                        yzgdn = (wygn(ai) - wygn(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wygn(ai - 1)
                                        yzpdn = (wypn(ai) - wypn(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wypn(ai - 1)
                                        yzkdz = (wykz(ai) - wykz(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wykz(ai - 1)
                                        yzpdz = (wypz(ai) - wypz(ai - 1)) / (wyk(ai) - wyk(ai - 1)) * (k - wyk(ai - 1)) + wypz(ai - 1)
                                    End If
                                Next
                                ' Each block rewrites wftj completely, so reordering or removing a
                                ' block changes which heights are taken into account.
                                wftj = 1
                                If yzgdo <> 0 Then
                                    If tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgdt <> 0 Then
                                    If tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgds <> 0 Then
                                    If tw > yzgdo + yzgdt + yzgds Then
                                        wftj = 4
                                    ElseIf tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgdf <> 0 Then
                                    If tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                        wftj = 5
                                    ElseIf tw > yzgdo + yzgdt + yzgds Then
                                        wftj = 4
                                    ElseIf tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgdv <> 0 Then
                                    If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                        wftj = 6
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                        wftj = 5
                                    ElseIf tw > yzgdo + yzgdt + yzgds Then
                                        wftj = 4
                                    ElseIf tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgdx <> 0 Then
                                    If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                        wftj = 7
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                        wftj = 6
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                        wftj = 5
                                    ElseIf tw > yzgdo + yzgdt + yzgds Then
                                        wftj = 4
                                    ElseIf tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgde <> 0 Then
                                    If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde Then
                                        wftj = 8
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                        wftj = 7
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                        wftj = 6
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                        wftj = 5
                                    ElseIf tw > yzgdo + yzgdt + yzgds Then
                                        wftj = 4
                                    ElseIf tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgdh <> 0 Then
                                    If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde + yzgdh Then
                                        wftj = 9
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde Then
                                        wftj = 8
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                        wftj = 7
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                        wftj = 6
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                        wftj = 5
                                    ElseIf tw > yzgdo + yzgdt + yzgds Then
                                        wftj = 4
                                    ElseIf tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                If yzgdn <> 0 Then
                                    If tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde + yzgdh + yzgdn Then
                                        wftj = 10
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde + yzgdh Then
                                        wftj = 9
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx + yzgde Then
                                        wftj = 8
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv + yzgdx Then
                                        wftj = 7
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf + yzgdv Then
                                        wftj = 6
                                    ElseIf tw > yzgdo + yzgdt + yzgds + yzgdf Then
                                        wftj = 5
                                    ElseIf tw > yzgdo + yzgdt + yzgds Then
                                        wftj = 4
                                    ElseIf tw > yzgdo + yzgdt Then
                                        wftj = 3
                                    ElseIf tw > yzgdo Then
                                        wftj = 2
                                    Else : wftj = 1
                                    End If
                                End If
                                ' Tier 2 example: yzkdo 1, yzgdo 8, yzpdo 1, yzkdt 2, yzpdt 1.5
                                ' and tw 10 give 1 + 8 + 2 + 2 × 1.5 = 14.
                                Select Case wftj
                                    Case 1
                                        yz = yzkdo + yzpdo * tw
                                    Case 2
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + (tw - yzgdo) * yzpdt
                                    Case 3
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + (tw - yzgdo - yzgdt) * yzpds
                                    Case 4
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + (tw - yzgdo - yzgdt - yzgds) * yzpdf
                                    Case 5
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + (tw - yzgdo - yzgdt - yzgds - yzgdf) * yzpdv
                                    Case 6
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv) * yzpdx
                                    Case 7
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx) * yzpde
                                    Case 8
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + yzgde * yzpde + yzkdh + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx - yzgde) * yzpdh
                                    Case 9
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + yzgde * yzpde + yzkdh + yzgdh * yzpdh + yzkdn + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx - yzgde - yzgdh) * yzpdn
                                    Case 10
                                        yz = yzkdo + yzgdo * yzpdo + yzkdt + yzgdt * yzpdt + yzkds + yzgds * yzpds + yzkdf + yzgdf * yzpdf + yzkdv + yzgdv * yzpdv + yzkdx + yzgdx * yzpdx + yzkde + yzgde * yzpde + yzkdh + yzgdh * yzpdh + yzkdn + yzgdn * yzpdn + yzkdz + (tw - yzgdo - yzgdt - yzgds - yzgdf - yzgdv - yzgdx - yzgde - yzgdh - yzgdn) * yzpdz
                                End Select
                            End If
                        End If
                        ' Rounding matches the first branch; an offset of 14.2 with yz 14 gives 内移
                        ' 0.2.
                        yz = Math.Floor((yz + 0.0005) * 1000) / 1000
                        btwc = Math.Abs(bdstyh) - yz
                        btwc = Math.Floor((btwc + 0.0005) * 1000) / 1000
                        If btwc >= 0 Then
                            frmMain.txtFsyz.Text = "内移" & intXS(btwc) & "米"
                        Else
                            frmMain.txtFsyz.Text = "外移" & intXS(Math.Abs(btwc)) & "米"
                        End If
                    End If

                    ' This exit is also taken after the pdqx hand-off, so every converged pass
                    ' ends the loop.
                    Exit Do
                End If
                ' lc carries the new chainage into the segment lookup. A chainage before slc(0),
                ' or at or beyond slc(zbiii), matches no segment and leaves x, y, o and fwj from
                ' the previous pass.
                lc = k '将前面剩余的k赋给lc
                For bi = 1 To zbiii
                    If lc >= slc(bi - 1) And lc < slc(bi) Then
                        ' Start curvature is the reciprocal of sr, and a zero sr gives curvature
                        ' 0. Example: sr = 500 gives 0.002.
                        If sr(bi - 1) <> 0 Then
                            bcgc = 1 / sr(bi - 1)
                        Else
                            bcgc = sr(bi - 1)
                        End If
                        ' End curvature comes from sh by the same rule, and the formulas below let
                        ' curvature change linearly with chainage between the two ends.
                        If sh(bi - 1) <> 0 Then
                            btxy = 1 / sh(bi - 1)
                        Else
                            btxy = sh(bi - 1)
                        End If
                        '数值积分算法
                        bfsgc = 48 '48等份
                        ' bspace is the arc length from the segment start to lc.
                        bspace = lc - slc(bi - 1)
                        ' bdstyh becomes the curvature gained over bspace. With a start of 0, an
                        ' end of 0.002, a segment length of 100 and bspace 50, it is 0.001.
                        bdstyh = (btxy - bcgc) / (slc(bi) - slc(bi - 1)) * bspace
                        ' n is the tangent azimuth in degrees at lc: the start azimuth plus (2κ0 +
                        ' Δκ) × s / 2 radians, converted by 180/π. With a start azimuth of 30, κ0
                        ' = 0, Δκ = 0.001 and s = 50, this is 30 degrees plus 0.025 rad, or 31.432
                        ' degrees.
                        n = DEG(sn(bi - 1)) + (bdstyh + 2 * bcgc) * bspace * 90 / Math.PI
                        ' x and y are reused as the odd-point sums, and btwgd and btwc as the
                        ' even-point sums, until the Simpson step below overwrites x and y.
                        x = 0 : y = 0 : btwgd = 0 : btwc = 0
                        ' This is Simpson's rule with 96 sub-intervals. The loop adds the cos and
                        ' sin of the tangent angle at the 48 odd points s × (2j - 1) / 96, for j
                        ' from 48 down to 1.
                        Do Until bfsgc <= 0
                            x = x + Math.Cos((DEG(sn(bi - 1)) + (bdstyh * (2 * bfsgc - 1) / 96 + 2 * bcgc) * (bspace / 2) * (2 * bfsgc - 1) / 96 * 180 / Math.PI) * Math.PI / 180)
                            y = y + Math.Sin((DEG(sn(bi - 1)) + (bdstyh * (2 * bfsgc - 1) / 96 + 2 * bcgc) * (bspace / 2) * (2 * bfsgc - 1) / 96 * 180 / Math.PI) * Math.PI / 180)
                            bfsgc = bfsgc - 1
                        Loop
                        bfsgc = 47
                        ' This loop adds the 47 interior even points s × j / 48, for j from 47
                        ' down to 1.
                        Do Until bfsgc <= 0
                            btwgd = btwgd + Math.Cos((DEG(sn(bi - 1)) + (bdstyh * bfsgc / 48 + 2 * bcgc) * (bspace / 2) * (bfsgc / 48) * 180 / Math.PI) * Math.PI / 180)
                            btwc = btwc + Math.Sin((DEG(sn(bi - 1)) + (bdstyh * bfsgc / 48 + 2 * bcgc) * (bspace / 2) * (bfsgc / 48) * 180 / Math.PI) * Math.PI / 180)
                            bfsgc = bfsgc - 1
                        Loop
                        '求出x,y
                        x = sx(bi - 1) + bspace / 288 * (Math.Cos(DEG(sn(bi - 1)) * Math.PI / 180) + 4 * x + 2 * btwgd + Math.Cos(n * Math.PI / 180))
                        y = sy(bi - 1) + bspace / 288 * (Math.Sin(DEG(sn(bi - 1)) * Math.PI / 180) + 4 * y + 2 * btwc + Math.Sin(n * Math.PI / 180))
                        ' o becomes the tangent at lc for the next pass's angle tests, while fwj
                        ' stays at the segment's start azimuth for the bfwj test.
                        o = n
                        fwj = sn(bi - 1)
                    End If
                Next
                ' i doubles as the pass counter. It starts from the segment index found by the
                ' scan, or 0, so a call may run up to zbiii + 101 minus that index passes before
                ' giving up.
                i = i + 1
            Loop Until i > zbiii + 100
            ' Only a point that never converges leaves the loop by the pass count.
            If i > zbiii + 100 Then MsgBox("测点无法反算到线路上！", MsgBoxStyle.OkOnly, "提示")
        Catch
            ' The catch also covers failures raised inside pdqx, jsgc, DEG or DMS, and array
            ' indices beyond the table sizes.
            MsgBox("反算出错！", MsgBoxStyle.OkOnly, "错误")
        End Try
    End Sub

End Module
