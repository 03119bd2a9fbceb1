' Takes a measured point's X, Y and elevation from the form and relates it to a reference line
' defined by the shared x, y, zpfwj and zplc values. The point is projected onto that line, giving
' a position along it (LC2) and a signed sideways offset (DX). The offset is then compared with a
' limit Cdz, built from the elevation difference zpgc - GC3 and the shared factors. The results go
' to txtZpjgdz and txtZpjgcz, rounded to three decimals.
Imports System.Math
Imports 轻松工程测量系统掌上版.Calc
Public Class frmZpfy

    Private Sub butZpfyCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butZpfyCalc.Click
        ' Any blank field stops the calculation before conversion; non-numeric text still makes
        ' CType throw.
        If txtZpx.Text.Trim = "" Or txtZpy.Text.Trim = "" Or txtZpz.Text.Trim = "" Then
            MsgBox("请输入完整数据！", , "注意")
            Exit Sub
        End If
        Dim D1, DL, LC2, ZPJGCZ, S, DX, DY, LC3, DF, ZHR, GC3, FWJ3, Ccz, Cdz As Double
        DX = CType(txtZpx.Text.Trim, Double)
        DY = CType(txtZpy.Text.Trim, Double)
        GC3 = CType(txtZpz.Text.Trim, Double)
        ' The base point (S, D1) lies 50 back from (x, y) against bearing zpfwj, so its position
        ' along the line is zplc - 50.
        LC3 = zplc - 50
        S = x + Cos((zpfwj - 180) * PI / 180) * 50
        D1 = y + Sin((zpfwj - 180) * PI / 180) * 50
        DF = DX - S
        DL = DY - D1
        DX = Sqrt(DF * DF + DL * DL)
        If DL = 0 And DF = 0 Then
            ' Rounds half up to three decimals: 1.2345 becomes Floor(1235.0)/1000 = 1.235.
            LC2 = Floor((LC3 + 0.0005) * 1000) / 1000
            DX = Floor((DX + 0.0005) * 1000) / 1000
        Else
            If DF = 0 Then
                FWJ3 = 90 * DL / Abs(DL)
            Else
                ' Quadrant correction for Atan: DF > 0 adds 0 and DF < 0 adds 180, so DF = -1, DL
                ' = 1 gives 180 - 45 = 135; negatives are then moved into 0–360.
                FWJ3 = 90 * (1 - DF / Abs(DF)) + Atan(DL / DF) * 180 / PI
            End If
            If FWJ3 < 0 Then FWJ3 = FWJ3 + 360
            ' The cosine of the angle to zpfwj gives the distance along the line, added to LC3;
            ' the sine gives the signed sideways offset, which overwrites DX.
            LC2 = LC3 + DX * Cos((FWJ3 - zpfwj) * PI / 180)
            DX = DX * Sin((FWJ3 - zpfwj) * PI / 180)
            LC2 = Floor((LC2 + 0.0005) * 1000) / 1000
            DX = Floor((DX + 0.0005) * 1000) / 1000
        End If
        ' A negative ZHR means the point projects before zplc; that case reports only the
        ' along-line difference and the sideways shift, then exits.
        ZHR = LC2 - zplc
        ZHR = Floor((ZHR + 0.0005) * 1000) / 1000
        If ZHR < 0 Then
            txtZpjgdz.Text = "里程增大" + CType(Abs(ZHR), String) + "米"
            ' A single slope applies when zpgd is 0 or the elevation difference is below zpgd;
            ' otherwise the difference is split at zpgd, adding zppt and using xdzpcz for the
            ' rest.
            If zpgd = 0 Or (zpgc - GC3) < zpgd Then
                Cdz = (zpgc - GC3) * sdzpcz + zpkd
                ZPJGCZ = Abs(DX) - Cdz
                If ZPJGCZ < 0 Then
                    txtZpjgcz.Text = "外移" + CType(Abs(ZPJGCZ), String) + "米"
                Else
                    txtZpjgcz.Text = "内移" + CType(ZPJGCZ, String) + "米"
                End If
            Else
                Cdz = zpgd * sdzpcz + zppt + (zpgc - GC3 - zpgd) * xdzpcz + zpkd
                ZPJGCZ = Abs(DX) - Cdz
                If ZPJGCZ < 0 Then
                    txtZpjgcz.Text = "外移" + CType(Abs(ZPJGCZ), String) + "米"
                Else
                    txtZpjgcz.Text = "内移" + CType(ZPJGCZ, String) + "米"
                End If
            End If
            Exit Sub
        End If
        If zpgd = 0 Or (zpgc - GC3) < zpgd Then
            Cdz = (zpgc - GC3) * sdzpcz + zpkd
            ZPJGCZ = Abs(DX) - Cdz
            ZPJGCZ = Floor((ZPJGCZ + 0.0005) * 1000) / 1000
            If ZPJGCZ < 0 Then
                txtZpjgcz.Text = "外移" + CType(Abs(ZPJGCZ), String) + "米"
            Else
                txtZpjgcz.Text = "内移" + CType(ZPJGCZ, String) + "米"
            End If
            ' Ccz is |DX| over the same limit. A limit of 12 and |DX| of 7.2 give 0.6, so Sqrt(1 -
            ' 0.36) = 0.8. Above 1 the root is undefined, so the form asks for an inward shift
            ' first.
            Ccz = Abs(DX) / ((zpgc - GC3) * sdzpcz + zpkd)
            If Ccz > 1 Then
                txtZpjgdz.Text = "需先内移后才可计算出里程方向"
                Exit Sub
            End If
            S = (zpgc - GC3) * sdzpdz * Sqrt(1 - Ccz ^ 2)
            S = LC2 - S - zplc
            S = Floor((S + 0.0005) * 1000) / 1000
            If S < 0 Then
                txtZpjgdz.Text = "里程增大" + CType(Abs(S), String) + "米"
            Else
                txtZpjgdz.Text = "里程减小" + CType(S, String) + "米"
            End If
        Else
            Cdz = zpgd * sdzpcz + zppt + (zpgc - GC3 - zpgd) * xdzpcz + zpkd
            ZPJGCZ = Abs(DX) - Cdz
            ZPJGCZ = Floor((ZPJGCZ + 0.0005) * 1000) / 1000
            If ZPJGCZ < 0 Then
                txtZpjgcz.Text = "外移" + CType(Abs(ZPJGCZ), String) + "米"
            Else
                txtZpjgcz.Text = "内移" + CType(ZPJGCZ, String) + "米"
            End If
            Ccz = Abs(DX) / (zpgd * sdzpcz + zppt + (zpgc - GC3 - zpgd) * xdzpcz + zpkd)
            If Ccz > 1 Then
                txtZpjgdz.Text = "需先内移后才可计算出里程方向"
                Exit Sub
            End If
            ' Same as the single-slope case, but built from the split pieces with sdzpdz and
            ' xdzpdz.
            S = (zpgd * sdzpdz + zppt + (zpgc - GC3 - zpgd) * xdzpdz) * Sqrt(1 - Ccz ^ 2)
            S = LC2 - S - zplc
            S = Floor((S + 0.0005) * 1000) / 1000
            If S < 0 Then
                txtZpjgdz.Text = "里程增大" + CType(Abs(S), String) + "米"
            Else
                txtZpjgdz.Text = "里程减小" + CType(S, String) + "米"
            End If
        End If
    End Sub

    Private Sub butZpfyBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butZpfyBack.Click
        ' Disposing the form closes it; no results are kept.
        Me.Dispose()
    End Sub
End Class
