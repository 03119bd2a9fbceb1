''' <summary>
''' Walks a road line from a start chainage to an end chainage at a fixed spacing and shows, for
''' each chainage, a centre point and, when an offset is given, a left and a right point. The
''' forward and back buttons check the inputs, move the current chainage held in the shared plfylc
''' and call plfy. plfy applies the broken-chainage corrections and calls pdqx once per point. After
''' each call it reads the bearing, distance, coordinates and elevation back from frmMain's text
''' boxes. The shared plo flag marks a walk in progress, and changing the start, end, angle or
''' offset clears it so the next press starts again at the start.
''' </summary>
Public Class frmPlfy
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

#End Region
    ''' <summary>
    ''' Start and end chainage, offset and skew angle as last accepted. jslc is the corrected
    ''' chainage that plfy passes to pdqx.
    ''' </summary>
    Dim qdlc, zdlc, pj, jj, jslc As Double
    ''' <summary>
    ''' Loop counter shared by every broken-chainage loop in this form.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Centre, left and right result lines, which plfy joins into txtFyjg.
    ''' </summary>
    Dim strZz As String = ""
    Dim strZb As String = ""
    Dim strYb As String = ""
    ''' <summary>
    ''' Inputs from the previous press. Any difference from the new input clears plo, so the walk
    ''' restarts at the start chainage.
    ''' </summary>
    Dim tempQdlc, tempZdlc, tempPj, tempJj As Double

    ''' <summary>
    ''' Clears the frmMain result boxes that plfy reads from, then closes this form.
    ''' </summary>
    Private Sub butFyBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFyBack.Click
        frmMain.txtFyfwj.Text = ""
        frmMain.txtFyjl.Text = ""
        frmMain.txtFyX.Text = ""
        frmMain.txtFyY.Text = ""
        frmMain.txtFygc.Text = ""
        frmMain.txtFyQxfwj.Text = ""
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Checks every input, sets the station coordinates xi and yi, then either starts the walk at
    ''' the start chainage or moves one spacing forward, and shows the point through plfy. Each
    ''' failed check shows a message and returns.
    ''' </summary>
    Private Sub butFyNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFyNext.Click
        Dim jsqdlc As Double
        '计算起点里程
        If txtPlqd.Text.Trim = "" Then
            MsgBox("计算起点里程不能为空！", , "注意")
            Exit Sub
        End If
        If Not IsNumeric(txtPlqd.Text.Trim) Then
            MsgBox("起点里程必须为数字！", , "提示")
            Exit Sub
        End If
        qdlc = txtPlqd.Text.Trim
        jsqdlc = qdlc
        ' With broken chainage on, a value inside a gap from dlq(i) to dlz(i) is refused, and each
        ' break the chainage lies past is subtracted. For example, a break with dlq 1000, dlz 1050
        ' and dlc 50 turns 1200 into 1150, because 1200 >= 1050 and dlc is positive.
        If bDl Then
            For i = 0 To ddd
                If (jsqdlc > dlq(i) And qdlc < dlz(i)) Then
                    MsgBox("桩号不存在，请检查断链数据！", , "注意")
                    Exit Sub
                End If
                ' And binds tighter than Or, so each side of the Or is its own pair of tests: past
                ' dlz for a positive break, or past dlq for a negative one.
                If (jsqdlc >= dlz(i) And dlc(i) > 0 Or jsqdlc > dlq(i) And dlc(i) < 0) Then jsqdlc = jsqdlc - dlc(i)
            Next
            '加计算起点允许为负
            If qdlc < 0 Then
                ' For a negative chainage the correction is subtracted again for each break whose
                ' dlz(i) is not beyond the chainage's magnitude.
                For i = 0 To ddd
                    If Math.Abs(qdlc) >= dlz(i) Then
                        jsqdlc = jsqdlc - dlc(i)
                    End If
                Next
            End If
        End If
        ' The corrected magnitude must lie from slc(0) to slc(zbiii); outside that range nothing
        ' is computed.
        If (Math.Abs(jsqdlc) < slc(0) Or Math.Abs(jsqdlc) > slc(zbiii)) Then
            MsgBox("计算起点里程超出计算范围！", , "注意")
            Exit Sub
        End If
        ' A new start chainage ends the current walk, so the next step begins again at the start.
        If tempQdlc <> qdlc Then
            plo = False
            tempQdlc = qdlc
        End If
        '计算终点里程
        If txtPlzd.Text.Trim = "" Then
            MsgBox("计算终点里程不能为空！", , "注意")
            Exit Sub
        End If
        If Not IsNumeric(txtPlzd.Text.Trim) Then
            MsgBox("终点里程必须为数字！", , "提示")
            Exit Sub
        End If
        zdlc = txtPlzd.Text.Trim
        Dim jszdlc As Double
        jszdlc = zdlc
        ' Same gap check and corrections as for the start chainage.
        If bDl Then
            For i = 0 To ddd
                If (jszdlc > dlq(i) And zdlc < dlz(i)) Then
                    MsgBox("桩号不存在，请检查断链数据！", , "注意")
                    Exit Sub
                End If
                If (jszdlc >= dlz(i) And dlc(i) > 0 Or jszdlc > dlq(i) And dlc(i) < 0) Then jszdlc = jszdlc - dlc(i)
            Next
            '加终点桩号为负
            If zdlc < 0 Then
                For i = 0 To ddd
                    If Math.Abs(zdlc) >= dlz(i) Then
                        jszdlc = jszdlc - dlc(i)
                    End If
                Next
            End If
        End If
        If (Math.Abs(jszdlc) < slc(0) Or Math.Abs(jszdlc) > slc(zbiii)) Then
            MsgBox("计算终点里程超出计算范围！", , "注意")
            Exit Sub
        End If
        If tempZdlc <> zdlc Then
            plo = False
            tempZdlc = zdlc
        End If
        If qdlc = zdlc Then
            MsgBox("起点里程不能等于终点里程！", , "注意")
            Exit Sub
        End If
        ' A blank angle or offset counts as 0, meaning no skew and no side points.
        If txtPljj.Text.Trim = "" Then
            jj = 0
        Else
            If Not IsNumeric(txtPljj.Text.Trim) Then
                MsgBox("夹角必须为数字！", , "提示")
                Exit Sub
            End If
            jj = txtPljj.Text.Trim
        End If
        If tempJj <> jj Then
            plo = False
            tempJj = jj
        End If
        If txtPlpj.Text.Trim = "" Then
            pj = 0
        Else
            If Not IsNumeric(txtPlpj.Text.Trim) Then
                MsgBox("偏距必须为数字！", , "提示")
                Exit Sub
            End If
            pj = txtPlpj.Text.Trim
        End If
        If tempPj <> pj Then
            plo = False
            tempPj = pj
        End If
        If txtPlBc.Text.Trim = "" Then
            MsgBox("间距不能为空！", , "注意")
            Exit Sub
        End If
        If Not IsNumeric(txtPlBc.Text.Trim) Then
            MsgBox("间距必须为数字！", , "提示")
            Exit Sub
        End If
        ' The text is compared as a number, so "0.0" is refused as well.
        If txtPlBc.Text.Trim = 0 Then
            MsgBox("间距不能为0！", , "错误")
            Exit Sub
        End If
        bc = txtPlBc.Text.Trim

        ' Typed station coordinates take precedence. Otherwise the selected station entry is used,
        ' and no selection gives 0.
        If frmMain.txtCzX.Text.Trim <> "" Then
            If Not IsNumeric(frmMain.txtCzX.Text.Trim) Then
                MsgBox("测站X坐标必须为数字！", , "提示")
                Exit Sub
            End If
            xi = frmMain.txtCzX.Text
        Else
            If frmMain.comCz.SelectedIndex >= 0 Then
                xi = dxdX(frmMain.comCz.SelectedIndex)
            Else
                xi = 0
            End If
        End If
        If frmMain.txtCzY.Text.Trim <> "" Then
            If Not IsNumeric(frmMain.txtCzY.Text.Trim) Then
                MsgBox("测站Y坐标必须为数字！", , "提示")
                Exit Sub
            End If
            yi = frmMain.txtCzY.Text
        Else
            If frmMain.comCz.SelectedIndex >= 0 Then
                yi = dxdY(frmMain.comCz.SelectedIndex)
            Else
                yi = 0
            End If
        End If
        If plo Then
            ' The spacing may be negative to walk towards a lower chainage. For example, start
            ' 100, end 160 and spacing 20 show 100, 120, 140 and 160, and the next step to 180 is
            ' refused, and the position stays at 160.
            plfylc = plfylc + bc
            ' With a negative spacing the end lies below, so the walk has passed it when the value
            ' drops under zdlc, and the step is undone before returning.
            If bc < 0 Then
                If plfylc < zdlc Then
                    plfylc = plfylc - bc
                    MsgBox("已到达终点里程！", , "注意")
                    Exit Sub
                End If
            Else
                If plfylc > zdlc Then
                    plfylc = plfylc - bc
                    MsgBox("已到达终点里程！", , "注意")
                    Exit Sub
                End If
            End If
        Else
            ' The first press of a walk shows the start chainage itself, without stepping.
            plfylc = qdlc
            plo = True
        End If
        plfy()
        ' Stepping back is offered only after a point has been shown.
        butPlFrort.Enabled = True
    End Sub

    ''' <summary>
    ''' Mirror of the forward step: moves one spacing back and refuses to pass the start. For
    ''' example, start 100, spacing 20 and current 120 go to 100. The next press would reach 80, so
    ''' it is undone and the position stays at 100. With no walk in progress it shows the start.
    ''' </summary>
    Private Sub butPlFrort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPlFrort.Click
        If plo Then
            plfylc = plfylc - bc
            If bc < 0 Then
                If plfylc > qdlc Then
                    plfylc = plfylc + bc
                    MsgBox("已到达起点里程！", , "注意")
                    Exit Sub
                End If
            Else
                If plfylc < qdlc Then
                    plfylc = plfylc + bc
                    MsgBox("已到达起点里程！", , "注意")
                    Exit Sub
                End If
            End If
        Else
            plfylc = qdlc
            plo = True
        End If
        plfy()
    End Sub
    ''' <summary>
    ''' Computes and shows the centre and side points at the current chainage plfylc.
    ''' </summary>
    Private Sub plfy()
        ' The correction works on the magnitude. The sign of plfylc only selects the extra loop
        ' for a negative chainage below.
        jslc = Math.Abs(plfylc)
        If bDl Then
            For i = 0 To ddd
                If (plfylc > dlq(i) And plfylc < dlz(i)) Then
                    MsgBox("桩号不存在，请检查断链数据！", , "注意")
                    Exit Sub
                End If
                If plfylc >= dlz(i) And dlc(i) > 0 Or plfylc > dlq(i) And dlc(i) < 0 Then
                    jslc = jslc - dlc(i)
                End If
            Next
            If plfylc < 0 Then
                For i = 0 To ddd
                    If Math.Abs(plfylc) >= dlz(i) Then
                        jslc = jslc - dlc(i)
                    End If
                Next
            End If
        End If
        qxjg = False
        ' Offset 0 gives the centre point. Its values are read back from frmMain before the side
        ' calls replace them.
        Call pdqx(jslc, 0, 0)
        Dim fyhd As Double
        ' A blank thickness means 0. The thickness is subtracted from each design elevation shown.
        If txtPlFyhd.Text.Trim <> "" Then
            If Not IsNumeric(txtPlFyhd.Text.Trim) Then
                MsgBox("路面厚度必须为数字！", , "提示")
                Exit Sub
            End If
            fyhd = txtPlFyhd.Text
        Else
            fyhd = 0
        End If

        ' When sss is not positive, the elevation shown is 0 minus the thickness.
        If sss <= 0 Then frmMain.txtFygc.Text = 0
        ' & binds more loosely than -, so the elevation text is converted to a number and reduced
        ' by fyhd before it is joined.
        strZz = strLc(plfylc) & " 中桩 方位角：" & frmMain.txtFyfwj.Text & " 距离：" & frmMain.txtFyjl.Text & " X：" & frmMain.txtFyX.Text & " Y：" & frmMain.txtFyY.Text & " 切线方位角：" & frmMain.txtFyQxfwj.Text & " 设计高程：" & frmMain.txtFygc.Text - fyhd
        ' Without an offset there are no side points, so the last ones are not shown again.
        strZb = "" : strYb = ""
        If pj <> 0 Then
            ' Without skew the side points are square to the line, at 270 for the left and 90 for
            ' the right, both at distance pj. An offset of 5 therefore gives the calls (jslc, 270,
            ' 5) and (jslc, 90, 5).
            If jj = 0 Then
                Call pdqx(jslc, 270, pj)
                strZb = " 左" & pj & "米 方位角：" & frmMain.txtFyfwj.Text & " 距离：" & frmMain.txtFyjl.Text & " X：" & frmMain.txtFyX.Text & " Y：" & frmMain.txtFyY.Text & " 设计高程：" & frmMain.txtFygc.Text - fyhd
                Call pdqx(jslc, 90, pj)
                strYb = " 右" & pj & "米 方位角：" & frmMain.txtFyfwj.Text & " 距离：" & frmMain.txtFyjl.Text & " X：" & frmMain.txtFyX.Text & " Y：" & frmMain.txtFyY.Text & " 设计高程：" & frmMain.txtFygc.Text - fyhd
            Else
                ' With skew both directions come from DEG(jj) and differ by 180, so the left and
                ' right points lie on one line through the centre. These lines carry no elevation.
                If jj < 0 Then
                    Call pdqx(jslc, DEG(jj), pj)
                    strZb = " 左" & pj & "米 方位角：" & frmMain.txtFyfwj.Text & " 距离：" & frmMain.txtFyjl.Text & " X：" & frmMain.txtFyX.Text & " Y：" & frmMain.txtFyY.Text
                    Call pdqx(jslc, 180 + DEG(jj), pj)
                    strYb = " 右" & pj & "米 方位角：" & frmMain.txtFyfwj.Text & " 距离：" & frmMain.txtFyjl.Text & " X：" & frmMain.txtFyX.Text & " Y：" & frmMain.txtFyY.Text
                Else
                    Call pdqx(jslc, DEG(jj) - 180, pj)
                    strZb = plfylc & " 左" & pj & "米 方位角：" & frmMain.txtFyfwj.Text & " 距离：" & frmMain.txtFyjl.Text & " X：" & frmMain.txtFyX.Text & " Y：" & frmMain.txtFyY.Text
                    Call pdqx(jslc, DEG(jj), pj)
                    strYb = plfylc & " 右" & pj & "米 方位角：" & frmMain.txtFyfwj.Text & " 距离：" & frmMain.txtFyjl.Text & " X：" & frmMain.txtFyX.Text & " Y：" & frmMain.txtFyY.Text
                End If
            End If
        End If
        ' Blank side lines still keep their line breaks, so the centre line always comes first.
        txtFyjg.Text = strZz & vbCrLf & strZb & vbCrLf & strYb
    End Sub

    ''' <summary>
    ''' Unchecking clears the angle, so the next press reads it as 0 and, if it had a value, resets
    ''' the walk.
    ''' </summary>
    Private Sub chePljj_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chePljj.CheckStateChanged
        If chePljj.Checked Then
            txtPljj.ReadOnly = False
        Else
            txtPljj.ReadOnly = True
            txtPljj.Text = ""
        End If
    End Sub
End Class
