''' <summary>
''' Writes the chosen flat-crossing method name into the open project's 其他参数.txt through
''' Calc.ReplaceTxt, shows the matching entry form, and disposes this dialog.
''' </summary>
Public Class frmPqxSelect

 
    ''' <summary>
    ''' 按钮选择平交按钮确定事件过程
    ''' </summary>
    Private Sub butPqxLxOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPqxLxOK.Click
        ' Any state other than rbutJd checked selects 积木法.
        If rbutJd.Checked = True Then
            Calc.ReplaceTxt("交点法", Calc.AppPath + "参数文件\" + Calc.openFileName + "\" + "其他参数.txt", 0)
            Dim myform As New frmJdPqx
            myform.Show()
            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Me.Dispose()
            Exit Sub
        Else
            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Calc.ReplaceTxt("积木法", Calc.AppPath + "参数文件\" + Calc.openFileName + "\" + "其他参数.txt", 0)
            Dim myform As New frmJmPqx
            myform.Show()
            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Me.Dispose()
            Exit Sub
        End If
    End Sub


    Private Sub butPqxLxCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPqxLxCancel.Click
        Me.Dispose()
    End Sub


End Class
