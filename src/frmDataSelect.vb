''' <summary>
''' Sends the user from the data-type choice to an entry window: the horizontal-curve option opens a
''' form chosen by the method saved for the open project, the vertical-curve option opens the
''' vertical-curve form, and Back disposes this window.
''' </summary>
Public Class frmDataSelect
    Private Sub butDataBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDataBack.Click
        Me.Dispose()
    End Sub

    Private Sub butDataNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDataNext.Click
        If rbutDataPqx.Checked = True Then
            Dim pqxmethod As String = ""
            Try
                If System.IO.File.Exists(AppPath + "参数文件\项目名称.txt") Then
                    ' The method is read only when the project-name file exists; if that file is
                    ' missing or the read fails, pqxmethod stays empty and the generic selection
                    ' form opens.
                    pqxmethod = getTxt(AppPath + "参数文件\" & openFileName + "\其他参数.txt", 0)
                End If
            Catch ex As Exception
                MsgBox("读取项目名称文件出错！", , "错误")
            End Try
            If pqxmethod = "交点法" Then
                '显示平曲线交点法窗体
                Dim frmJdPqx As New frmJdPqx
                frmJdPqx.Show()
            ElseIf pqxmethod = "积木法" Then
                '显示平曲线积木法窗体
                Dim frmJmPqx As New frmJmPqx
                frmJmPqx.Show()
            Else
                '显示平曲线选择窗体
                Dim frmPqxSelect As New frmPqxSelect
                frmPqxSelect.Show()
            End If
        ElseIf rbutDataSqx.Checked = True Then
            '显示竖曲线窗体
            Dim frmSqx As New frmSqx
            frmSqx.Show()
        End If
    End Sub
End Class
