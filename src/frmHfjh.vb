''' <summary>
''' Computes an unknown point by distance intersection from two known points and two measured
''' distances, and can hand the result back to the main form. Each known point comes from typed
''' coordinates or, when those are blank, from the in-memory point lists loaded into both drop-downs
''' at form load. The calculate handler stores the result in the shared x and y and sets jshs, and
''' the back handler copies x and y only when jshs is True.
''' </summary>
Public Class frmHfjh
    Private jshs As Boolean

    Private Sub butHjjs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butHjjs.Click
        Dim Cd1x, Cd1y, Cd2x, Cd2y, hjjl1, hjjl2 As Double
        ' Typed coordinates take precedence, but only when both boxes are filled; otherwise the
        ' selected drop-down entry is used, and with neither the click does nothing.
        If txtCdox.Text.Trim <> "" And txtCdoy.Text.Trim <> "" Then
            If IsNumeric(txtCdox.Text.Trim) = False Or IsNumeric(txtCdoy.Text.Trim) = False Then
                MsgBox("坐标必须为数字！", vbOKOnly, "提示")
                Exit Sub
            End If
            Cd1x = txtCdox.Text
            Cd1y = txtCdoy.Text
        ElseIf comCdo.Text <> "" Then '从列表中读点
            Cd1x = dxdX(comCdo.SelectedIndex)
            Cd1y = dxdY(comCdo.SelectedIndex)
        Else : Exit Sub
        End If

        If txtCdtx.Text.Trim <> "" And txtCdty.Text.Trim <> "" Then
            If IsNumeric(txtCdtx.Text.Trim) = False Or IsNumeric(txtCdty.Text.Trim) = False Then
                MsgBox("坐标必须为数字！", vbOKOnly, "提示")
                Exit Sub
            End If
            Cd2x = txtCdtx.Text
            Cd2y = txtCdty.Text
        ElseIf comCdt.Text <> "" Then '从列表中读点
            Cd2x = dxdX(comCdt.SelectedIndex)
            Cd2y = dxdY(comCdt.SelectedIndex)
        Else : Exit Sub
        End If

        If txtHjjlo.Text.Trim <> "" And txtHjjlt.Text.Trim <> "" Then
            If IsNumeric(txtHjjlo.Text.Trim) = False Or IsNumeric(txtHjjlt.Text.Trim) = False Then
                MsgBox("距离必须为数字！", vbOKOnly, "提示")
                Exit Sub
            End If
            hjjl1 = txtHjjlo.Text
            hjjl2 = txtHjjlt.Text
        Else
            MsgBox("距离不能为空！", vbOKOnly, "提示") : Exit Sub
        End If

        ' Identical points give a zero baseline, which would divide by zero in the cosine formula
        ' below.
        If Cd1x = Cd2x And Cd1y = Cd2y Then
            MsgBox("2个点不能相同！", vbOKOnly, "提示")
            Exit Sub
        End If

        Dim lxy, jxy, jj, dx, dy As Double
        ' Both branches solve the triangle the same way; the option button only picks which side
        ' of the baseline the point falls on, by adding or subtracting jj.
        If rbutSsz.Checked = True Then
            dx = Cd2x - Cd1x
            dy = Cd2y - Cd1y
            jxy = clacJD(dx, dy)
            lxy = clacJL(dx, dy)
            ' Law of cosines for the angle at the first point: baseline 5 with distances 3 and 4
            ' gives (25+9-16)/(2*5*3) = 0.6, so jj is about 53.13 degrees.
            jj = Math.Acos((lxy * lxy + hjjl1 * hjjl1 - hjjl2 * hjjl2) / (2 * lxy * hjjl1)) * 180 / Math.PI
            x = Math.Cos((DEG(jxy) + jj) * Math.PI / 180) * hjjl1 + Cd1x
            y = Math.Sin((DEG(jxy) + jj) * Math.PI / 180) * hjjl1 + Cd1y
            ' Rounds to three decimals: 12.34567 becomes Int(12346.17)/1000 = 12.346.
            x = Int((x + 0.0005) * 1000) / 1000
            y = Int((y + 0.0005) * 1000) / 1000
        Else
            dx = Cd2x - Cd1x
            dy = Cd2y - Cd1y
            jxy = clacJD(dx, dy)
            lxy = clacJL(dx, dy)
            jj = Math.Acos((lxy * lxy + hjjl1 * hjjl1 - hjjl2 * hjjl2) / (2 * lxy * hjjl1)) * 180 / Math.PI
            x = Math.Cos((DEG(jxy) - jj) * Math.PI / 180) * hjjl1 + Cd1x
            y = Math.Sin((DEG(jxy) - jj) * Math.PI / 180) * hjjl1 + Cd1y
            x = Int((x + 0.0005) * 1000) / 1000
            y = Int((y + 0.0005) * 1000) / 1000
        End If
        ' Acos yields NaN when the distances and the baseline cannot form a triangle.
        If Double.IsNaN(x) Or Double.IsNaN(y) Then
            MsgBox("输入的数据无法交会！", , "注意")
            jshs = False
            Exit Sub
        Else
            txtHjjgx.Text = intXS(x)
            txtHjjgy.Text = intXS(y)
            ' Back copies x and y only when the last calculation succeeded.
            jshs = True
        End If
    End Sub

    Private Sub butHjBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butHjBack.Click
        If jshs = True Then
            frmMain.txtCzX.Text = x
            frmMain.txtCzY.Text = y
        End If
        ' The form is disposed whether or not a result was copied.
        Me.Dispose()
    End Sub

    Private Sub frmHfjh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '将内存中的点加到下拉列表中
        Dim i As Integer
        ' dxdi is the last index, so a negative value leaves both lists empty; items are added in
        ' array order so SelectedIndex indexes dxdX and dxdY directly.
        If dxdi < 0 Then Exit Sub
        For i = 0 To dxdi
            comCdo.Items.Add(dxdName(i))
            comCdt.Items.Add(dxdName(i))
        Next
    End Sub

    Private Sub CheHfjh_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheHfjh.CheckStateChanged
        If CheHfjh.Checked = True Then
            txtCdox.ReadOnly = False
            txtCdoy.ReadOnly = False
            txtCdtx.ReadOnly = False
            txtCdty.ReadOnly = False
        Else
            ' Clearing the boxes on uncheck makes the click handler fall back to the drop-down
            ' points.
            txtCdox.ReadOnly = True
            txtCdoy.ReadOnly = True
            txtCdtx.ReadOnly = True
            txtCdty.ReadOnly = True
            txtCdox.Text = ""
            txtCdoy.Text = ""
            txtCdtx.Text = ""
            txtCdty.Text = ""

        End If
    End Sub
End Class
