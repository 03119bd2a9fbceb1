' Takes one vertical-curve record (mileage, elevation and radius), checks that all three values
' are numeric, and writes it to the open project's parameter file. Calc.lstIndex, set by the list
' form, decides what happens. Below zero, the record is appended and the user can add more or go
' on to the end point. Otherwise it is inserted at that index through Calc.insertTxt and the list
' form reopens.
Imports System.IO

Public Class frmSqxAdd

    ''' <summary>
    ''' Cancel writes nothing and goes back to a new list form.
    ''' </summary>
    Private Sub butSqxAddCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSqxAddCancel.Click
        Dim Frm As New frmSqx
        Frm.Show()
        Dispose()
    End Sub

    Private Sub butSqxAddOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSqxAddOk.Click
        Dim strSqxLc, strSqxGc, strSqxr As String
        strSqxLc = txtSqxLcAdd.Text.Trim
        strSqxGc = txtSqxGcAdd.Text.Trim
        strSqxr = txtSqxBjAdd.Text.Trim
        If strSqxLc = "" Then
            MsgBox("变坡点里程不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        If strSqxGc = "" Then
            MsgBox("变坡点高程不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        If strSqxr = "" Then
            MsgBox("竖曲线半径不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        ' Each value goes through CDbl before it is written, so the file stores the number's
        ' normal form; for example, "0100.50" is saved as 100.5.
        If IsNumeric(strSqxLc) And IsNumeric(strSqxGc) And IsNumeric(strSqxr) Then
            Cursor.Current = Cursors.WaitCursor
            '添加保存变坡点的竖曲线半径
            If Calc.lstIndex < 0 Then
                ' Append mode uses Encoding.Default, the same encoding the list form reads with.
                ' NewLine is set to vbCrLf because the readers split records on it.
                Dim Writer As New StreamWriter(Calc.AppPath + "参数文件\" + Calc.openFileName + "\竖曲线参数.txt", True, System.Text.Encoding.Default)
                Writer.NewLine = vbCrLf
                Try
                    Writer.WriteLine(CDbl(strSqxLc) & "," & CDbl(strSqxGc) & "," & CDbl(strSqxr))
                Catch
                    Throw
                Finally
                    Writer.Close()
                End Try
                Dim intJudgeNewSq As Integer
                intJudgeNewSq = MsgBox("保存成功。点击'是'继续添加，点击'否'关闭本窗口并返回。", MsgBoxStyle.YesNo, "提示")
                If intJudgeNewSq = vbYes Then
                    ' The new add form still sees Calc.lstIndex below zero, so further records are
                    ' also appended.
                    Dim Frm As New frmSqxAdd
                    Frm.Show()
                    Dispose()
                Else
                    ' The file is read again to check its last record: more than two fields means
                    ' no end point yet, so the end-point form is offered.
                    Dim fs As New FileStream(Calc.AppPath + "参数文件\" + Calc.openFileName + "\竖曲线参数.txt", FileMode.Open)
                    Dim sr As New StreamReader(fs, System.Text.Encoding.Default)
                    Dim readerdata As String = sr.ReadToEnd()
                    sr.Close()
                    fs.Close()

                    Dim strLine() As String = Split(readerdata, vbCrLf)
                    Dim strBpd() As String
                    strBpd = Split(strLine(strLine.Length - 2), ",")
                    If strBpd.Length > 2 Then
                        If MsgBox("还未添加终点，是否现在添加？", MsgBoxStyle.YesNo, "提示") = vbYes Then
                            Dim frm As New frmSqxZdAdd
                            frm.Show()
                            Dispose()
                        Else
                            Dim frm As New frmSqx
                            frm.Show()
                            Dispose()
                        End If
                    Else
                        Dim frm As New frmSqx
                        frm.Show()
                        Dispose()
                    End If
                End If
            Else
                ' The insert path goes straight back to the list without the end-point prompt.
                Calc.insertTxt(Calc.AppPath + "参数文件\" + Calc.openFileName + "\竖曲线参数.txt", Calc.lstIndex, CDbl(strSqxLc) & "," & CDbl(strSqxGc) & "," & CDbl(strSqxr))
                Dim frm As New frmSqx
                frm.Show()
                Dispose()
            End If
            Cursor.Current = Cursors.Default
        Else
            MsgBox("参数应为数字！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
    End Sub
End Class
