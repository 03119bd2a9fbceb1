''' <summary>
''' Lets the user open a saved project. On load it lists the names stored in 项目名称.txt. On confirm it
''' sets openFileName to the selected name and calls getData. It then fills the main form's two
''' station combo boxes from dxdName and enables its calculation buttons and menu items.
''' </summary>
Public Class frmProject

   
    Private Sub butProjectOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butProjectOk.Click
        ''打开选定的文件的测量数据
        openFileName = lstProject.Text
        ' An empty selection stops here, before getData runs.
        If openFileName = "" Then
            MsgBox("请选择项目再打开！", , "错误")
            Exit Sub
        End If
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        getData()
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        MsgBox("打开项目成功！", , "提示")
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim i As Integer
        frmMain.comCz.Items.Clear()
        frmMain.comHs.Items.Clear()
        ' The loop runs to dxdi inclusive, so dxdi is the last index, and dxdi + 1 names are added
        ' to each combo.
        For i = 0 To dxdi
            Call frmMain.comCz.Items.Add(dxdName(i))
            Call frmMain.comHs.Items.Add(dxdName(i))
        Next
        frmMain.cboxFy.Items.Clear()
        frmMain.cboxFy.Items.Add("中桩")
        frmMain.cboxFy.Items.Add("左边桩")
        frmMain.cboxFy.Items.Add("右边桩")
        frmMain.cboxFy.Text = "中桩"
        frmMain.butFyCalc.Enabled = True
        frmMain.butFsCalc.Enabled = True
        frmMain.MenuItem8.Enabled = True
        frmMain.MenuItem9.Enabled = True
        frmMain.MenuItem10.Enabled = True
        frmMain.MenuItem6.Enabled = True
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Me.Dispose()
    End Sub

    Private Sub frmProject_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ''读出已保存的项目名称文件里的内容显示到Listbox控件里
        Dim i As Integer
        Try
            If Not System.IO.File.Exists(AppPath + "参数文件\" + "项目名称.txt") Then
                ''不存在文件时退出
                Exit Sub
            End If
            Dim objFso As System.IO.FileStream
            Dim objFileread As System.IO.StreamReader
            objFso = New System.IO.FileStream(AppPath + "参数文件\" + "项目名称.txt", IO.FileMode.Open)
            ' Encoding.Default reads the file in the system ANSI code page.
            objFileread = New System.IO.StreamReader(objFso, System.Text.Encoding.Default)
            Dim allText() As String
            ' Lines are split only on CR+LF, so a line ending in a bare LF stays joined to the
            ' next line.
            allText = Split(objFileread.ReadToEnd, vbCrLf)

            objFileread.Close()
            objFso.Close()
            Dim j As Integer
            j = UBound(allText, 1)

            ' Trailing empty entries are trimmed. For example, "A\r\nB\r\n" splits to
            ' {"A","B",""}, and j drops from 2 to 1. An empty file drives j to -1, so nothing is
            ' listed. Blank lines in the middle are kept.
            Do While allText(j) = ""
                j = j - 1
                If j < 0 Then Exit Do
            Loop

            For i = 0 To j
                lstProject.Items.Add(allText(i))
            Next
            
        Catch ex As Exception
            ' Any exception while reading only shows this message, and the list keeps whatever
            ' items were already added.
            MsgBox("读取项目名称文件出错！", , "错误")
        End Try
    End Sub

    Private Sub butend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butProjectCancel.Click
        Me.Dispose()
    End Sub
End Class
