' Computes a target point's coordinates from a station, an azimuth and a distance, and writes them
' into this form's result boxes. The station comes from frmMain: its typed X and Y when both are
' filled, otherwise the dxdX and dxdY entries at the index selected in comCz. Each input is
' validated in turn, and the first failure shows a message and stops the calculation.
Option Explicit On
Public Class frmZbzs
    '计算
    Private Sub butZbzsCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butZbzsCalc.Click
        Dim zhX As Double   '目标点坐标
        Dim zhY As Double
        Dim czX As Double   '测站坐标
        Dim czY As Double
        Dim fwj As Double
        Dim zbzsj As Double

        ' And evaluates both sides, so if only one station box is filled, the typed value is
        ' ignored and the combo selection is used instead.
        If frmMain.txtCzX.Text.Trim <> "" And frmMain.txtCzY.Text.Trim <> "" Then

            If IsNumeric(frmMain.txtCzX.Text.Trim) = False Or _
                IsNumeric(frmMain.txtCzY.Text.Trim) = False Then

                MsgBox("测站坐标必须为数字！", , "提示")
                Exit Sub

            Else
                czX = frmMain.txtCzX.Text
                czY = frmMain.txtCzY.Text
            End If
        Else
            If frmMain.comCz.Text = "" Then
                MsgBox("请在测站输入坐标或者选择导线点！", , "提示")
                Exit Sub
            Else
                czX = dxdX(frmMain.comCz.SelectedIndex)
                czY = dxdY(frmMain.comCz.SelectedIndex)
            End If
        End If
        If txtZbzsjj.Text.Trim = "" Then
            MsgBox("方位角不能为空！", , "注意")
            Exit Sub
        Else
            If IsNumeric(txtZbzsjj.Text.Trim) = False Then
                MsgBox("方位角必须为数字！", , "提示")
                Exit Sub
            Else
                fwj = txtZbzsjj.Text.Trim
            End If
        End If
        If txtZbzsjl.Text.Trim = "" Then
            MsgBox("距离不能为空！", , "注意")
            Exit Sub
        Else
            If IsNumeric(txtZbzsjl.Text.Trim) = False Then
                MsgBox("距离必须为数字！", , "提示")
                Exit Sub
            Else
                zbzsj = txtZbzsjl.Text.Trim
            End If
        End If
        fwj = DEG(fwj)
        ' X grows with the cosine and Y with the sine of the azimuth, so if DEG gives 90 and the
        ' distance is 10, X stays put and Y rises by 10.
        zhX = czX + Math.Cos(fwj * Math.PI / 180) * zbzsj
        zhY = czY + Math.Sin(fwj * Math.PI / 180) * zbzsj
        txtZbzsx.Text = intXS(zhX)
        txtZbzsy.Text = intXS(zhY)
    End Sub
    '返回
    Private Sub butZbzsBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butZbzsBack.Click
        Me.Dispose()
    End Sub
End Class
