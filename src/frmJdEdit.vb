''' <summary>
''' Edits one point record kept as a comma-separated line in the curve parameter file. On load, the
''' line at Calc.lstIndex is split into six fields shown in the text boxes. OK checks them and
''' writes the rebuilt line back at the same index. Both OK and Cancel open a new frmJdPqx and
''' dispose this form. Calc.AppPath, Calc.openFileName and Calc.lstIndex must be set before the form
''' loads.
''' </summary>
Public Class frmJdEdit

    Private Sub butJdEditOK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butJdEditOK.Click
        Dim x, y, hqo, hqt As String
        Dim jdh, bj As String
        jdh = txtJdEditJdh.Text.Trim()
        x = txtJdEditX.Text.Trim()
        y = txtJdEditY.Text.Trim()
        hqo = txtJdEditHqO.Text.Trim()
        hqt = txtJdEditHqT.Text.Trim()
        bj = txtJdEditBj.Text.Trim()

        '防止为空
        If jdh = "" Then
            MsgBox("交点号不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        ' A comma would add a field and shift every later value when the line is split again on
        ' load.
        If jdh.Contains(",") Then
            MsgBox("交点号不能含有逗号！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        If x = "" Then
            MsgBox("交点X坐标不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        If y = "" Then
            MsgBox("交点Y坐标不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        If hqo = "" Then
            MsgBox("第一缓和曲线长不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        If hqt = "" Then
            MsgBox("第二缓和曲线长不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If

        If bj = "" Then
            MsgBox("曲线半径不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If

        If IsNumeric(x) And IsNumeric(y) And IsNumeric(hqo) And IsNumeric(hqt) And IsNumeric(bj) Then
            ' Only the five measurements must be numeric; the point number may be any non-empty
            ' text without a comma. The numbers are written as their values, so a thousands
            ' separator never splits a field. The line at Calc.lstIndex, the one loaded, is replaced.
            Cursor.Current = Cursors.WaitCursor
            '写入文件
            Calc.ReplaceTxt(jdh & "," & CDbl(x) & "," & CDbl(y) & "," & CDbl(hqo) & "," & CDbl(hqt) & "," & CDbl(bj), Calc.AppPath & "参数文件\" & Calc.openFileName & "\平曲线参数.txt", Calc.lstIndex)
            Dim frm As New frmJdPqx()
            frm.Show()
            Dispose()
            Cursor.Current = Cursors.Default
        Else
            ' Nothing is written when any value fails, and the form stays open for correction.
            MsgBox("数据应为数字！", MsgBoxStyle.OkOnly, "提示")
        End If

    End Sub

    ''' <summary>
    ''' Cancel leaves the file untouched.
    ''' </summary>
    Private Sub butJdEditCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butJdEditCancel.Click
        Dim frm As New frmJdPqx()
        frm.Show()
        Dispose()
    End Sub


    Private Sub frmJdEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim txt As String = Calc.getTxt(Calc.AppPath & "参数文件\" & Calc.openFileName & "\平曲线参数.txt", Calc.lstIndex)
        Dim arg() As String
        ' Fields are read by position: point number, X, Y, first and second transition lengths,
        ' then radius. The line needs at least six fields; for example, "JD1,100,200,50,50,800"
        ' fills all six boxes.
        arg = Split(txt, ",")
        txtJdEditJdh.Text = arg(0)
        txtJdEditX.Text = arg(1)
        txtJdEditY.Text = arg(2)
        txtJdEditHqO.Text = arg(3)
        txtJdEditHqT.Text = arg(4)
        txtJdEditBj.Text = arg(5)
    End Sub
End Class
