''' <summary>
''' Computes four stake-out points (left and right, front and rear) around a chainage and reports
''' each one's bearing and distance from a reference point. The Calc handler validates the form
''' inputs and adjusts the chainage for the chain-break tables. It then calls the shared routine
''' pdqx, which leaves x, y and n for the chainage, and builds each point from those values and the
''' offsets. The results are written to txtJfyJg. The checkbox handler only shows or clears the
''' angle box, which decides whether the calculation uses its default angle.
''' </summary>
Public Class frmJgwfy
    Private Sub butJfyBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butJfyBack.Click
        ' Disposing the form closes it and throws away any typed inputs; nothing is saved back to
        ' the main form.
        Me.Dispose()
    End Sub

    Private Sub butJfyCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butJfyCalc.Click
        Dim xq, yq, xh, yh As Double
        Dim sZq, sYq, sZh, sYh As String
        Dim lc, jj, kq, kh, zz, zy As Double
        Dim ff, d1, mdQ As Double
        Dim JD, JL As Double
        Dim i As Integer
        sZq = ""
        sYq = ""
        sZh = ""
        sYh = ""
        ' Each required field is checked twice, first for blank and then for IsNumeric, and any
        ' failure exits before calculation. The five required fields are chainage, K-front,
        ' K-rear, Z-left and Z-right.
        If txtJfyLc.Text.Trim = "" Then
            MsgBox("里程不能为空！", MsgBoxStyle.OkOnly, "错误")
            Exit Sub
        End If
        If IsNumeric(txtJfyLc.Text.Trim) = False Then
            MsgBox("数据必须为数字！", MsgBoxStyle.OkOnly, "错误")
            Exit Sub
        End If
        lc = CDbl(txtJfyLc.Text.Trim)
        If txtJfyKq.Text.Trim = "" Then
            MsgBox("K前不能为空！", MsgBoxStyle.OkOnly, "错误")
            Exit Sub
        End If
        If IsNumeric(txtJfyKq.Text.Trim) = False Then
            MsgBox("数据必须为数字！", MsgBoxStyle.OkOnly, "错误")
            Exit Sub
        End If
        kq = CDbl(txtJfyKq.Text.Trim)
        If txtJfyKh.Text.Trim = "" Then
            MsgBox("K后不能为空！", MsgBoxStyle.OkOnly, "错误")
            Exit Sub
        End If
        If IsNumeric(txtJfyKh.Text.Trim) = False Then
            MsgBox("数据必须为数字！", MsgBoxStyle.OkOnly, "错误")
            Exit Sub
        End If
        kh = CDbl(txtJfyKh.Text.Trim)
        If txtJfyZz.Text.Trim = "" Then
            MsgBox("Z左不能为空！", MsgBoxStyle.OkOnly, "错误")
            Exit Sub
        End If
        If IsNumeric(txtJfyZz.Text.Trim) = False Then
            MsgBox("数据必须为数字！", MsgBoxStyle.OkOnly, "错误")
            Exit Sub
        End If
        zz = CDbl(txtJfyZz.Text.Trim)
        If txtJfyZy.Text.Trim = "" Then
            MsgBox("Z右不能为空！", MsgBoxStyle.OkOnly, "错误")
            Exit Sub
        End If
        If IsNumeric(txtJfyZy.Text.Trim) = False Then
            MsgBox("数据必须为数字！", MsgBoxStyle.OkOnly, "错误")
            Exit Sub
        End If
        zy = CDbl(txtJfyZy.Text.Trim)
        ' The angle field is optional. When blank (including after the checkbox clears it), jj is
        ' 90. A negative entry is shifted by 180, so -30 becomes 150. jj stays negative only when
        ' the entry is below -180, which is the only way the later "jj < 0" branches run.
        If txtJfyJj.Text.Trim = "" Then
            jj = 90
        Else
            If IsNumeric(txtJfyJj.Text.Trim) = False Then
                MsgBox("数据必须为数字！", MsgBoxStyle.OkOnly, "错误")
                Exit Sub
            End If
            jj = CDbl(txtJfyJj.Text.Trim)
            If jj < 0 Then jj = jj + 180
        End If

        ' The lookup position starts as the absolute chainage and is then corrected by each chain
        ' break that lies before it.
        mdQ = Math.Abs(lc) '绝对桩号
        If bDl = True Then
            For i = 0 To ddd
                ' A chainage strictly between a break's start and end does not exist on the line,
                ' so the calculation stops.
                If lc > dlq(i) And lc < dlz(i) Then '绝对桩号落在断链范围内
                    MsgBox("桩号不存在，请检查断链数据！", MsgBoxStyle.OkOnly, "注意")
                    Exit Sub
                ElseIf lc > dlz(i) And dlc(i) > 0 Or lc > dlq(i) And dlc(i) < 0 Then '绝对桩号在终点距离后面
                    mdQ = mdQ - dlc(i)
                End If
            Next
            ' For a negative chainage, the absolute value is compared with each break end. Every
            ' break reached is subtracted again, on top of the first loop.
            If lc < 0 Then '负断链、绝对桩号加负断链长
                For i = 0 To ddd
                    If Math.Abs(lc) >= dlz(i) Then mdQ = mdQ - dlc(i)
                Next
            End If
        End If
        ' qxjg is set before pdqx runs. The code below reads x, y and n only after this call, so
        ' the call must come first.
        qxjg = True
        pdqx(mdQ, 0, 0) '根据桩号判断线路，得到曲线上的坐标x,y和切线方位角n
        xq = x
        yq = y
        ' Typed coordinates win only when both boxes are filled. If only one is filled, the combo
        ' selection is used instead, and an empty combo means the origin (0, 0).
        If frmMain.txtCzX.Text.Trim <> "" And frmMain.txtCzY.Text.Trim <> "" Then
            If IsNumeric(frmMain.txtCzX.Text.Trim) = False Or IsNumeric(frmMain.txtCzY.Text.Trim) = False Then
                MsgBox("坐标必须为数字！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            Else
                xi = CDbl(frmMain.txtCzX.Text)
                yi = CDbl(frmMain.txtCzY.Text)
            End If
        Else
            If frmMain.comCz.Text = "" Then
                xi = 0
                yi = 0
            Else
                xi = dxdX(frmMain.comCz.SelectedIndex)
                yi = dxdY(frmMain.comCz.SelectedIndex)
            End If
        End If
        ' Two constructions are used. Here the front and rear base points lie along the tangent (n
        ' and 180+n), at kq or kh divided by cos(90 - DEG(jj)). In the other mode, the base point
        ' is kq or kh along the skewed direction itself. When DEG(jj) is 90, both give a
        ' tangent-line distance of kq, because cos(0) = 1.
        If radXjxz.Checked = True Then
            d1 = Math.Cos((n) * Math.PI / 180) * (kq / Math.Cos((90 - DEG(jj)) * Math.PI / 180)) + x
            ff = Math.Sin(n * Math.PI / 180) * (kq / Math.Cos((90 - DEG(jj)) * Math.PI / 180)) + y
            If jj < 0 Then
                ' The left angle n + a and the right angle n + a + 180 always differ by 180. The
                ' same holds for n - (180 - a) and n + a, with a = DEG(jj). So the left and right
                ' points lie on one line through the base point, zz and zy apart on opposite
                ' sides.
                xh = Math.Cos((n + DEG(jj)) * Math.PI / 180) * zz + d1
                yh = Math.Sin((n + DEG(jj)) * Math.PI / 180) * zz + ff
            Else
                xh = Math.Cos((n - (180 - DEG(jj))) * Math.PI / 180) * zz + d1
                yh = Math.Sin((n - (180 - DEG(jj))) * Math.PI / 180) * zz + ff
            End If
            ' Bearing and distance are taken from the reference point to the point, so cx and cy
            ' must be refreshed before each clacJD/clacJL pair.
            cx = xh - xi
            cy = yh - yi
            JD = clacJD(cx, cy)
            JL = clacJL(cx, cy)
            sZq = "左前点  方位角：" & chinaDMS(JD) & "  距离：" & intXS(JL) & "  X坐标：" & intXS(xh) & "  Y坐标：" & intXS(yh)
            If jj > 0 Then
                xh = Math.Cos((n + DEG(jj)) * Math.PI / 180) * zy + d1
                yh = Math.Sin((n + DEG(jj)) * Math.PI / 180) * zy + ff
            Else
                xh = Math.Cos((n + (180 + DEG(jj))) * Math.PI / 180) * zy + d1
                yh = Math.Sin((n + (180 + DEG(jj))) * Math.PI / 180) * zy + ff
            End If
            cx = xh - xi
            cy = yh - yi
            JD = clacJD(cx, cy)
            JL = clacJL(cx, cy)
            sYq = "右前点  方位角：" & chinaDMS(JD) & "  距离：" & intXS(JL) & "  X坐标：" & intXS(xh) & "  Y坐标：" & intXS(yh)

            ' The rear base point repeats the front step in the opposite tangent direction (180 +
            ' n) using kh. The left and right offsets are then applied exactly as for the front.
            d1 = Math.Cos((180 + n) * Math.PI / 180) * (kh / Math.Cos((90 - DEG(jj)) * Math.PI / 180)) + x
            ff = Math.Sin((180 + n) * Math.PI / 180) * (kh / Math.Cos((90 - DEG(jj)) * Math.PI / 180)) + y
            If jj < 0 Then
                xh = Math.Cos((n + DEG(jj)) * Math.PI / 180) * zz + d1
                yh = Math.Sin((n + DEG(jj)) * Math.PI / 180) * zz + ff
            Else
                xh = Math.Cos((n - (180 - DEG(jj))) * Math.PI / 180) * zz + d1
                yh = Math.Sin((n - (180 - DEG(jj))) * Math.PI / 180) * zz + ff
            End If
            cx = xh - xi
            cy = yh - yi
            JD = clacJD(cx, cy)
            JL = clacJL(cx, cy)
            sZh = "左后点  方位角：" & chinaDMS(JD) & "  距离：" & intXS(JL) & "  X坐标：" & intXS(xh) & "  Y坐标：" & intXS(yh)
            If jj > 0 Then
                xh = Math.Cos((n + DEG(jj)) * Math.PI / 180) * zy + d1
                yh = Math.Sin((n + DEG(jj)) * Math.PI / 180) * zy + ff
            Else
                xh = Math.Cos((n + (180 + DEG(jj))) * Math.PI / 180) * zy + d1
                yh = Math.Sin((n + (180 + DEG(jj))) * Math.PI / 180) * zy + ff
            End If
            cx = xh - xi
            cy = yh - yi
            JD = clacJD(cx, cy)
            JL = clacJL(cx, cy)
            sYh = "右后点  方位角：" & chinaDMS(JD) & "  距离：" & intXS(JL) & "  X坐标：" & intXS(xh) & "  Y坐标：" & intXS(yh)
        Else
            ' In this mode d1 and ff are relative offsets, not absolute coordinates, which is why
            ' x and y are added when each point is formed below.
            d1 = Math.Cos((n - (90 - DEG(jj))) * Math.PI / 180) * kq
            ff = Math.Sin((n - (90 - DEG(jj))) * Math.PI / 180) * kq
            If jj < 0 Then
                xh = Math.Cos((n + DEG(jj)) * Math.PI / 180) * zz + d1 + x
                yh = Math.Sin((n + DEG(jj)) * Math.PI / 180) * zz + ff + y
            Else
                xh = Math.Cos((n - (180 - DEG(jj))) * Math.PI / 180) * zz + d1 + x
                yh = Math.Sin((n - (180 - DEG(jj))) * Math.PI / 180) * zz + ff + y
            End If
            cx = xh - xi
            cy = yh - yi
            JD = clacJD(cx, cy)
            JL = clacJL(cx, cy)
            sZq = "左前点  方位角：" & chinaDMS(JD) & "  距离：" & intXS(JL) & "  X坐标：" & intXS(xh) & "  Y坐标：" & intXS(yh)
            If jj > 0 Then
                xh = Math.Cos((n + DEG(jj)) * Math.PI / 180) * zy + d1 + x
                yh = Math.Sin((n + DEG(jj)) * Math.PI / 180) * zy + ff + y
            Else
                xh = Math.Cos((n + (180 + DEG(jj))) * Math.PI / 180) * zy + d1 + x
                yh = Math.Sin((n + (180 + DEG(jj))) * Math.PI / 180) * zy + ff + y
            End If
            cx = xh - xi
            cy = yh - yi
            JD = clacJD(cx, cy)
            JL = clacJL(cx, cy)
            sYq = "右前点  方位角：" & chinaDMS(JD) & "  距离：" & intXS(JL) & "  X坐标：" & intXS(xh) & "  Y坐标：" & intXS(yh)

            ' Adding 180 to the front skew direction puts the rear base point behind the chainage
            ' at distance kh.
            d1 = Math.Cos((n + 180 - (90 - DEG(jj))) * Math.PI / 180) * kh
            ff = Math.Sin((n + 180 - (90 - DEG(jj))) * Math.PI / 180) * kh
            If jj < 0 Then
                xh = Math.Cos((n + DEG(jj)) * Math.PI / 180) * zz + d1 + x
                yh = Math.Sin((n + DEG(jj)) * Math.PI / 180) * zz + ff + y
            Else
                xh = Math.Cos((n - (180 - DEG(jj))) * Math.PI / 180) * zz + d1 + x
                yh = Math.Sin((n - (180 - DEG(jj))) * Math.PI / 180) * zz + ff + y
            End If
            cx = xh - xi
            cy = yh - yi
            JD = clacJD(cx, cy)
            JL = clacJL(cx, cy)
            sZh = "左后点  方位角：" & chinaDMS(JD) & "  距离：" & intXS(JL) & "  X坐标：" & intXS(xh) & "  Y坐标：" & intXS(yh)
            If jj > 0 Then
                xh = Math.Cos((n + DEG(jj)) * Math.PI / 180) * zy + d1 + x
                yh = Math.Sin((n + DEG(jj)) * Math.PI / 180) * zy + ff + y
            Else
                xh = Math.Cos((n + (180 + DEG(jj))) * Math.PI / 180) * zy + d1 + x
                yh = Math.Sin((n + (180 + DEG(jj))) * Math.PI / 180) * zy + ff + y
            End If
            cx = xh - xi
            cy = yh - yi
            JD = clacJD(cx, cy)
            JL = clacJL(cx, cy)
            sYh = "右后点  方位角：" & chinaDMS(JD) & "  距离：" & intXS(JL) & "  X坐标：" & intXS(xh) & "  Y坐标：" & intXS(yh)
        End If
        ' The output is always the four point lines in order (left-front, right-front, left-rear,
        ' right-rear), followed by the tangent bearing from n.
        txtJfyJg.Text = sZq & vbNewLine & sYq & vbNewLine & sZh & vbNewLine & sYh & vbNewLine & " 切线方位角：" & chinaDMS(DMS(n))

    End Sub

    Private Sub cheJfyJj_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cheJfyJj.CheckStateChanged
        ' Unchecking clears the text before hiding the box, so a hidden value can never feed the
        ' calculation; it then uses the default 90.
        If cheJfyJj.Checked = True Then
            txtJfyJj.Visible = True
        Else
            txtJfyJj.Text = ""
            txtJfyJj.Visible = False
        End If

    End Sub

End Class
