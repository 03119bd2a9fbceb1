Imports 轻松工程测量系统掌上版.Calc
Imports System
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Math
Imports System.IO
Imports System.Text

''' <summary>
''' Adds an end point to the current project by appending one X,Y line to the same parameter file
''' that the start-point editor reads and rewrites.
''' </summary>
Public Class frmJdZdAdd

    Private Sub butJdZdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butJdZdCancel.Click
        Dim MainForm As New frmJdPqx
        MainForm.Show()
        Me.Dispose()
    End Sub

    Private Sub butJdZdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butJdZdOK.Click
        Dim X, Y As String
        X = txtJdZdX.Text.Trim
        Y = txtJdZdY.Text.Trim
        ' The X check comes before the Y check, so only the first blank field is reported.
        If X = "" Then
            MsgBox("X坐标不能为空！", , "提示")
            Exit Sub
        End If
        If Y = "" Then
            MsgBox("Y坐标不能为空！", , "提示")
            Exit Sub
        End If
        ' Plain And evaluates both IsNumeric calls, and nothing is written unless both pass.
        If IsNumeric(X) And IsNumeric(Y) Then
            Cursor.Current = Cursors.WaitCursor
            Dim myFileName As String
            myFileName = AppPath & "参数文件\" & openFileName & "\平曲线参数.txt"
            ' True appends, so each OK adds another X,Y line at the end of the file; pressing it
            ' twice stores the end point twice.
            Dim myreader As New System.IO.StreamWriter(myFileName, True, System.Text.Encoding.Default)
            ' Setting NewLine explicitly makes each appended line end with CR LF.
            myreader.NewLine = vbCrLf
            Try
                ' Each added line has two fields, unlike the three-field start record, and CDbl
                ' stores the parsed value, so "5.0" is written as "5".
                myreader.WriteLine(CDbl(X) & "," & CDbl(Y))
            Catch
                Throw
            Finally
                ' Closing in Finally releases the file even when WriteLine throws.
                myreader.Close()
            End Try
            Cursor.Current = Cursors.Default
            ' After a successful append, a new alignment screen is opened and this form is
            ' disposed.
            Dim MainForm As New frmJdPqx
            MainForm.Show()
            Me.Dispose()
        Else
            MsgBox("参数应为数字！", , "提示")
            Exit Sub
        End If
    End Sub
End Class
