' Creates a new project from the name typed into this dialog. The name is appended as one line to
' 项目名称.txt in the 参数文件 folder under Calc.AppPath. A folder with that name is made, holding ten
' parameter text files: nine are empty and 其他参数.txt gets four "未设置" lines. If 参数文件 is missing, the
' folder and an empty 项目名称.txt are created first; otherwise the project is made only when its
' folder does not exist yet. The form disposes itself after a successful create or on cancel, and
' stays open after an empty, invalid or duplicate name.
Imports System.IO
Imports System.Text

Public Class frmNew

    Private Sub butNewProjectOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNewProjectOK.Click

        Dim PROJECT As String
        ' Trim makes a whitespace-only name count as empty, and the stored name never has leading
        ' or trailing spaces, so "  A " becomes the folder "A".
        If txtNewProjectName.Text.Trim <> "" Then
            PROJECT = txtNewProjectName.Text.Trim
        Else
            MsgBox("项目名称不能为空！", , "注意")
            Exit Sub
        End If
        ' The name becomes a folder under 参数文件, so a separator or any character a folder name
        ' cannot hold is refused before anything is written.
        If PROJECT.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Or PROJECT.Contains("\") Then
            MsgBox("项目名称含有不能用于文件夹名的字符！", , "注意")
            Exit Sub
        End If

        ' This branch runs only when 参数文件 is missing, so the project list and the project folder
        ' are both built from nothing here.
        If Not System.IO.Directory.Exists(Calc.AppPath & "参数文件") Then

            System.IO.Directory.CreateDirectory(Calc.AppPath & "参数文件")
            ' FileMode.Create makes 项目名称.txt, or cuts it to zero length, so the appending writer
            ' below starts from an empty list.
            Dim ProjectName As New FileStream(Calc.AppPath & "参数文件\项目名称.txt", FileMode.Create)
            ProjectName.Close()

            ' Append mode with Encoding.Default writes in the system's ANSI code page, one name
            ' per CRLF line; code reading this list must use the same encoding.
            Dim PROJECTPARAMETER As New StreamWriter(Calc.AppPath & "参数文件\项目名称.txt", True, Encoding.Default)
            PROJECTPARAMETER.NewLine = vbCrLf
            Try
                '保存在文本中
                PROJECTPARAMETER.WriteLine(PROJECT)
            Catch
                ' The exception is passed on unchanged; Finally still closes the writer, so the
                ' file handle is released even when the write fails.
                Throw
            Finally
                PROJECTPARAMETER.Close()
            End Try
            ' The name is already recorded in the list by the time the project folder is created.
            System.IO.Directory.CreateDirectory(Calc.AppPath & "参数文件\" & PROJECT)
            ' Each FileStream with FileMode.Create leaves an empty file and is closed at once, so
            ' only the file's presence is set up here.
            Dim 平曲线文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "平曲线参数.txt", FileMode.Create)
            平曲线文件.Close()
            Dim 竖曲线文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "竖曲线参数.txt", FileMode.Create)
            竖曲线文件.Close()
            Dim 超高文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "超高参数.txt", FileMode.Create)
            超高文件.Close()
            Dim 超高宽度文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "超高宽度参数.txt", FileMode.Create)
            超高宽度文件.Close()
            Dim 左幅填方文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "左幅填方参数.txt", FileMode.Create)
            左幅填方文件.Close()
            Dim 右幅填方文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "右幅填方参数.txt", FileMode.Create)
            右幅填方文件.Close()
            Dim 左幅挖方文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "左幅挖方参数.txt", FileMode.Create)
            左幅挖方文件.Close()
            Dim 右幅挖方文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "右幅挖方参数.txt", FileMode.Create)
            右幅挖方文件.Close()
            Dim 断链文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "断链参数.txt", FileMode.Create)
            断链文件.Close()
            Dim 其他参数文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "其他参数.txt", FileMode.Create)
            其他参数文件.Close()
            ' 其他参数.txt was emptied just above, so appending leaves exactly four "未设置" lines in it.
            Dim PARAMETER As New StreamWriter(Calc.AppPath & "参数文件\" & PROJECT & "\" & "其他参数.txt", True, Encoding.Default)
            PARAMETER.NewLine = vbCrLf
            Try
                '保存在文本中
                PARAMETER.WriteLine("未设置")
                PARAMETER.WriteLine("未设置")
                PARAMETER.WriteLine("未设置")
                PARAMETER.WriteLine("未设置")
            Catch
                Throw
            Finally
                PARAMETER.Close()
            End Try
            Dim 导线点参数 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "导线点参数.txt", FileMode.Create)
            导线点参数.Close()

            MsgBox("新建项目成功！", , "")
        Else
            ' Only the project folder is checked for a duplicate; names already written in
            ' 项目名称.txt are not read.
            If Not System.IO.Directory.Exists(Calc.AppPath & "参数文件\" & PROJECT) Then
                ' The list is not truncated in this branch, so the new name goes after the
                ' existing ones; the append writer creates the file if it is missing.
                Dim PROJECTPARAMETER As New StreamWriter(Calc.AppPath & "参数文件\项目名称.txt", True, Encoding.Default)
                PROJECTPARAMETER.NewLine = vbCrLf
                Try
                    '保存在文本中
                    PROJECTPARAMETER.WriteLine(PROJECT)
                Catch
                    Throw
                Finally
                    PROJECTPARAMETER.Close()
                End Try
                ' The same ten files are created in the same order as in the first-run branch, so
                ' both branches give a project the same layout.
                System.IO.Directory.CreateDirectory(Calc.AppPath & "参数文件\" & PROJECT)
                Dim 平曲线文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "平曲线参数.txt", FileMode.Create)
                平曲线文件.Close()
                Dim 竖曲线文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "竖曲线参数.txt", FileMode.Create)
                竖曲线文件.Close()
                Dim 超高文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "超高参数.txt", FileMode.Create)
                超高文件.Close()
                Dim 超高宽度文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "超高宽度参数.txt", FileMode.Create)
                超高宽度文件.Close()
                Dim 左幅填方文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "左幅填方参数.txt", FileMode.Create)
                左幅填方文件.Close()
                Dim 右幅填方文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "右幅填方参数.txt", FileMode.Create)
                右幅填方文件.Close()
                Dim 左幅挖方文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "左幅挖方参数.txt", FileMode.Create)
                左幅挖方文件.Close()
                Dim 右幅挖方文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "右幅挖方参数.txt", FileMode.Create)
                右幅挖方文件.Close()
                Dim 断链文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "断链参数.txt", FileMode.Create)
                断链文件.Close()
                Dim 其他参数文件 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "其他参数.txt", FileMode.Create)
                其他参数文件.Close()
                Dim PARAMETER As New StreamWriter(Calc.AppPath & "参数文件\" & PROJECT & "\" & "其他参数.txt", True, Encoding.Default)
                PARAMETER.NewLine = vbCrLf
                Try
                    '保存在文本中
                    PARAMETER.WriteLine("未设置")
                    PARAMETER.WriteLine("未设置")
                    PARAMETER.WriteLine("未设置")
                    PARAMETER.WriteLine("未设置")
                Catch
                    Throw
                Finally
                    PARAMETER.Close()
                End Try
                Dim 导线点参数 As New FileStream(Calc.AppPath & "参数文件\" & PROJECT & "\" & "导线点参数.txt", FileMode.Create)
                导线点参数.Close()

                MsgBox("新建项目成功！", , "")
            Else
                MsgBox("项目已经存在！请重新输入项目名称！", , "注意")
                ' Leaving before Dispose keeps the dialog open so another name can be entered.
                Exit Sub
            End If
        End If

        ' Reached only after a project was created, since every failed check returns earlier.
        Dispose()

    End Sub

    Private Sub butNewProjectCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNewProjectCancel.Click

        ' Cancel closes the dialog without creating or changing any file.
        Dispose()

    End Sub
End Class
