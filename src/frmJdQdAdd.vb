' Takes three values for a start point, checks that none is blank and that all are numeric, and
' appends them as one comma-separated line to the curve parameter file. After saving, the user
' either goes on to the new point form or returns to the list form.
Partial Public Class frmJdQdAdd

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

    Private Sub butJdQdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butJdQdCancel.Click
        Dim formJdPqx As New frmJdPqx
        formJdPqx.Show()
        Dispose()
    End Sub

    Private Sub butJdQdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butJdQdOK.Click
        Dim startLc As String
        Dim startX As String
        Dim startY As String
        startLc = txtJdQdLc.Text.Trim
        startX = txtJdQdX.Text.Trim
        startY = txtJdQdY.Text.Trim
        If startLc = "" Then
            MsgBox("起点里程不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        ElseIf startX = "" Then
            MsgBox("X坐标不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        ElseIf startY = "" Then
            MsgBox("Y坐标不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        ElseIf IsNumeric(startLc) = True And IsNumeric(startX) = True And IsNumeric(startY) = True Then
            Cursor.Current = Cursors.WaitCursor
            ' The append flag adds the line after any existing content.
            Dim myStw As New IO.StreamWriter(AppPath & "参数文件\" & openFileName & "\平曲线参数.txt", True, System.Text.Encoding.Default)
            myStw.NewLine = vbCrLf
            Try
                ' CDbl then concatenation rewrites each value in its own number format, e.g.
                ' "12.50" is written as 12.5.
                myStw.WriteLine(CDbl(startLc) & "," & CDbl(startX) & "," & CDbl(startY))
            Catch ex As Exception
                ' The exception is rethrown, and Finally still closes the writer, so the file
                ' handle is released either way.
                Throw
            Finally
                myStw.Close()
            End Try
            Cursor.Current = Cursors.Default
            If MsgBox("保存成功。点击'是'继续添加，点击'否'关闭本窗口并返回。", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
                lstIndex = 0
                Dim formNewJD As New frmNewJD
                formNewJD.Show()
                Dispose()
            Else
                Dim formJdPqx As New frmJdPqx
                formJdPqx.Show()
                Dispose()
            End If
        Else
            MsgBox("参数应为数字！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
    End Sub

End Class
