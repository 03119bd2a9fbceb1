Imports System.Text

Public Class frmSqxZdAdd

    ''' <summary>
    ''' Checks the end mileage and elevation, adds them as one new line to the vertical-curve
    ''' parameter file, and returns to a new frmSqx.
    ''' </summary>
    Private Sub butOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOk.Click
        Dim zdlc As String
        Dim zdgc As String
        zdlc = Trim(txtZdlc.Text)
        zdgc = Trim(txtZdgc.Text)
        If zdlc = "" Then
            MsgBox("终点里程不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        If zdgc = "" Then
            MsgBox("终点高程不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        If IsNumeric(zdlc) And (IsNumeric(zdgc)) Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' The True argument opens the file in append mode, so earlier entries, including the
            ' start pair at entry 0, stay intact. Encoding.Default uses the system ANSI code page.
            Dim sw As New System.IO.StreamWriter(AppPath & "参数文件\" & openFileName & "\竖曲线参数.txt", True, System.Text.Encoding.Default)
            sw.NewLine = vbCrLf
            Try
                ' The pair is written as mileage,elevation, the same comma format the start entry
                ' uses, so 0100 and 5.0 become 100,5.
                sw.WriteLine(CDbl(zdlc) & "," & CDbl(zdgc))
            Catch
                Throw
            Finally
                ' Closing in Finally flushes and releases the file even when WriteLine throws; the
                ' Catch only rethrows.
                sw.Close()
            End Try
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Dim frmsqx As New frmSqx
            frmsqx.Show()
            Me.Dispose()
        Else
            MsgBox("参数应为数字！", MsgBoxStyle.OkOnly, "提示")
        End If
    End Sub

    ''' <summary>
    ''' Cancel writes nothing and only reopens frmSqx.
    ''' </summary>
    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Dim frmsqx As New frmSqx
        frmsqx.Show()
        Me.Dispose()
    End Sub
End Class
