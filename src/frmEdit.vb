''' <summary>
''' Fills the list with the project names from the project-name file, one per line, and on OK stores
''' the chosen name in openFileName, which frmDataSelect uses to build the project's parameter path,
''' then opens that form and disposes this one.
''' </summary>
Public Class frmEdit
    Private Sub butOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOk.Click
        openFileName = lstProject.Text
        If openFileName = "" Then
            MsgBox("请选择项目再打开！", , "错误")
        Else
            '显示输入数据类型窗体
            Dim frmDataSelect As New frmDataSelect
            frmDataSelect.Show()
            Me.Dispose()
        End If
    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Me.Dispose()
    End Sub

    Private Sub frmEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '读取项目名称文件
        Try
            If System.IO.File.Exists(AppPath + "参数文件\项目名称.txt") Then
                Dim setin As New System.IO.FileStream(AppPath + "参数文件\项目名称.txt", IO.FileMode.Open)
                Dim creader As New System.IO.StreamReader(setin, System.Text.Encoding.Default)
                Dim projectName() As String = Split(creader.ReadToEnd, vbNewLine)
                creader.Close()
                setin.Close()
                Dim i, x As Integer
                x = UBound(projectName)
                ' Trailing blank entries are dropped: text ending in a newline, such as "A" &
                ' vbNewLine & "B" & vbNewLine, splits into A, B and an empty string, so x falls
                ' from 2 to 1; if every entry is blank, x reaches -1 and nothing is added.
                Do While projectName(x) = ""
                    x = x - 1
                    If x < 0 Then
                        Exit Do
                    End If
                Loop
                For i = 0 To x
                    lstProject.Items.Add(projectName(i))
                Next
            End If
        Catch ex As Exception
            MsgBox("读取项目名称文件出错！", , "错误")
        End Try
    End Sub
End Class
