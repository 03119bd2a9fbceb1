' Appends a vertical-curve start point, made of a chainage and an elevation, as a new line in the
' parameter file under the openFileName folder. After saving, it asks whether to keep adding,
' which opens frmSqxAdd, or to return to frmSqx.
Imports System.IO
Public Class frmSqxQdAdd

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Dim frmSqxQx As New frmSqx
        frmSqxQx.Show()
        Me.Dispose()
    End Sub

    Private Sub butOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOk.Click
        Dim SqxQdLc, SqxQdGc As String
        SqxQdLc = txtQdlc.Text.Trim
        SqxQdGc = txtQdgc.Text.Trim
        If SqxQdLc = "" Then
            MsgBox("起点里程不能为空！", , "提示")
        Else
            If SqxQdGc = "" Then
                MsgBox("起点高程不能为空！", , "提示")
            Else
                ' Both fields must be numeric before anything is written to the file.
                If IsNumeric(SqxQdLc) And IsNumeric(SqxQdGc) Then
                    Cursor.Current = Cursors.WaitCursor
                    ' The second argument True opens the file for appending, creating it if it is
                    ' absent, and Encoding.Default writes in the system's ANSI code page.
                    Dim sw As StreamWriter = New StreamWriter(AppPath & "参数文件\" & openFileName & "\竖曲线参数.txt", True, System.Text.Encoding.Default)
                    sw.NewLine = vbCrLf
                    Try
                        ' Writes only two fields, so inputs "100.0" and "25" produce the line
                        ' "100,25".
                        sw.WriteLine(CDbl(SqxQdLc) & "," & CDbl(SqxQdGc))
                    Catch
                        Throw
                    Finally
                        ' Closing in Finally flushes the line to disk and releases the file even
                        ' when the write throws.
                        sw.Close()
                    End Try
                    Cursor.Current = Cursors.Default
                    If MsgBox("保存成功。点击'是'继续添加，点击'否'关闭本窗口并返回。", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
                        Dim frmSqxAddAg As New frmSqxAdd
                        frmSqxAddAg.Show()
                        Me.Dispose()
                    Else
                        Dim frmSqxQd As New frmSqx
                        frmSqxQd.Show()
                        Me.Dispose()
                    End If
                Else
                    MsgBox("参数应为数字！", , "提示")
                End If
            End If
        End If
    End Sub
End Class
