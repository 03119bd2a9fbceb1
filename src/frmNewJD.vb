' Collects one intersection-point record (ID, X, Y, two transition-curve lengths and a radius) and
' writes it as a six-field comma line into the curve parameter file under the open project's
' folder. When lstIndex is 0 the line is appended and the user may keep adding. Otherwise
' insertTxt places it using lstIndex. On leaving, control passes to frmJdPqx, or to frmJdZdAdd if
' the user accepts the end-point prompt. The Load handler clears the inputs and is also called to
' reset the form between additions.
Imports System.IO
Public Class frmNewJD

    Private Sub butJdAddCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butJdAddCancel.Click
        Dim F2 As New frmJdPqx
        F2.Show()
        ' Disposing after showing the list form leaves only one of the two forms open.
        Me.Dispose()
    End Sub

    Private Sub butJdAddOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butJdAddOK.Click
        Dim bj, jdx, jdhqo, jdhqt, jdh As String

        jdh = txtJdAddJdh.Text.Trim
        jdx = txtJdAddX.Text.Trim
        Dim jdy As String = txtJdAddY.Text.Trim
        jdhqo = txtJdAddHqO.Text.Trim
        jdhqt = txtJdAddHqT.Text.Trim
        bj = txtJdAddBj.Text.Trim


        ' Checks stop at the first failing field, so each click shows at most one message.
        If jdh = "" Then
            MsgBox("交点号不能为空！", , "提示")
            Exit Sub
        ElseIf jdh.Contains(",") Then
            MsgBox("交点号不能含有逗号！", , "提示")
            Exit Sub
        ElseIf jdx = "" Then
            MsgBox("交点X坐标不能为空！", , "提示")
            Exit Sub
        ElseIf jdy = "" Then
            MsgBox("交点Y坐标不能为空！", , "提示")
            Exit Sub
        ElseIf jdhqo = "" Then
            MsgBox("第一缓和曲线长不能为空！", , "提示")
            Exit Sub
        ElseIf jdhqt = "" Then
            MsgBox("第二缓和曲线长不能为空！", , "提示")
            Exit Sub
        ElseIf bj = "" Then
            MsgBox("曲线半径不能为空！", , "提示")
            Exit Sub
        End If

        ' The point ID may be any non-empty text without a comma. Numbers are stored as their
        ' values, so a thousands separator never splits a field.
        If (IsNumeric(jdx) And IsNumeric(jdy) And IsNumeric(jdhqo) And IsNumeric(jdhqt) And IsNumeric(bj)) Then

            Cursor.Current = Cursors.WaitCursor

            If lstIndex = 0 Then
                ' True opens the file for appending, creating it if absent, but the project folder
                ' must already exist. Default encoding matches the reader used below.
                Dim sw As StreamWriter = New StreamWriter(AppPath & "参数文件\" & openFileName & _
                "\平曲线参数.txt", True, System.Text.Encoding.Default)
                sw.NewLine = vbCrLf
                Try
                    sw.WriteLine(jdh & "," & CDbl(jdx) & "," & CDbl(jdy) & "," & CDbl(jdhqo) & "," & CDbl(jdhqt) & "," & CDbl(bj) & "")
                Catch

                    ' The writer is still closed in Finally before the exception propagates.
                    Throw
                Finally
                    sw.Close()
                End Try
                '
                Cursor.Current = Cursors.Default
                Dim res As MsgBoxResult
                ' Style 4 shows Yes and No buttons.
                res = MsgBox("保存成功。点击'是'继续添加，点击'否'关闭本窗口并返回。", 4, "提示")
                If res = MsgBoxResult.Yes Then
                    ' Calling the Load handler directly empties the boxes for the next point
                    ' without reopening the form.
                    Call frmNewJD_Load(sender, e)
                Else
                    Dim fs As New FileStream(AppPath & "参数文件\" & openFileName & "\平曲线参数.txt", FileMode.Open)
                    Dim sr As New System.IO.StreamReader(fs, System.Text.Encoding.Default)
                    Dim strFile As String = sr.ReadToEnd
                    sr.Close()
                    fs.Close()
                    Dim strlst() As String
                    ' Each written line ends in CRLF, so the split leaves an empty last element
                    ' and Length - 2 is the last record. For example, "A,1,2,0,0,100" plus CRLF
                    ' splits into two items, and index 0 is taken.
                    strlst = Split(strFile, ChrW(13) & ChrW(10))
                    Dim lststr() As String
                    lststr = Split(strlst(strlst.Length - 2), ",")
                    ' Every line this form writes has six fields, so after a save the end-point
                    ' prompt normally appears.
                    If lststr.Length > 2 Then
                        Dim resend As MsgBoxResult
                        resend = MsgBox("还未添加终点，是否现在添加？", 4, "提示")
                        If resend = MsgBoxResult.Yes Then
                            Dim F2 As New frmJdZdAdd
                            F2.Show()
                            Me.Dispose()
                        Else
                            Dim F21 As New frmJdPqx
                            F21.Show()
                            Me.Dispose()
                        End If
                    Else
                        Dim F2 As New frmJdPqx
                        F2.Show()
                        Me.Dispose()
                    End If
                End If
            Else
                ' No confirmation is shown on this path; the list form opens at once.
                insertTxt(AppPath & "参数文件\" & openFileName & "\平曲线参数.txt", lstIndex, jdh & "," & CDbl(jdx) & "," & CDbl(jdy) & "," & CDbl(jdhqo) & "," & CDbl(jdhqt) & "," & CDbl(bj) & "")
                Dim F2 As New frmJdPqx
                F2.Show()
                Me.Dispose()
            End If

            Cursor.Current = Cursors.Default

        Else
            ' Reached when any field is not numeric, for example "12a".
            MsgBox("参数应为数字！", , "提示")
            Exit Sub
        End If
    End Sub

    '执行添加前清空文本框
    Private Sub frmNewJD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtJdAddJdh.Text = ""
        txtJdAddX.Text = ""
        txtJdAddY.Text = ""
        txtJdAddHqO.Text = ""
        txtJdAddHqT.Text = ""
        txtJdAddBj.Text = ""
        ' Focus returns to the ID box, the first field checked.
        txtJdAddJdh.Focus()
    End Sub
End Class
