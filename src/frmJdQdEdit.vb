Imports 轻松工程测量系统掌上版.Calc
Imports System
Imports System.Windows.Forms

''' <summary>
''' Edits the start record of the current project's 平曲线参数.txt: Load fills the three boxes from entry
''' 0 of that file, and OK writes the edited values back to the same entry.
''' </summary>
Public Class frmJdQdEdit

    Private Sub butEditJdQdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butEditJdQdOK.Click
        Dim Lc, X, Y As String
        Lc = txtEditJdQdLc.Text.Trim
        X = txtEditJdQdX.Text.Trim
        Y = txtEditJdQdY.Text.Trim
        ' The empty checks run before the numeric check, so the first blank field gets its own
        ' message and stops the save.
        If Lc = "" Then
            MsgBox("起点里程不能为空！", , "提示")
            Exit Sub
        End If
        If X = "" Then
            MsgBox("X坐标不能为空！", , "提示")
            Exit Sub
        End If
        If Y = "" Then
            MsgBox("Y坐标不能为空！", , "提示")
            Exit Sub
        End If
        ' Plain And evaluates all three IsNumeric calls, and the save runs only when every field
        ' passes.
        If IsNumeric(Lc) And IsNumeric(X) And IsNumeric(Y) Then
            Cursor.Current = Cursors.WaitCursor
            ' Field order must match what Load splits: chainage, X, Y.
            Dim txt As String = CDbl(Lc) & "," & CDbl(X) & "," & CDbl(Y)
            ' The CDbl round trip stores the parsed number rather than the typed text, so
            ' "0012.50" is written as "12.5".
            ReplaceTxt(txt, AppPath & "参数文件\" & openFileName & "\平曲线参数.txt", 0)
            Dim MainForm As New frmJdPqx
            MainForm.Show()
            ' The alignment screen is opened fresh and this form disposed, so nothing is returned
            ' to a caller.
            Me.Dispose()
            Cursor.Current = Cursors.Default
        Else
            MsgBox("参数应为数字！", , "提示")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Cancel writes nothing and returns to a new alignment screen.
    ''' </summary>
    Private Sub butEditJdQdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butEditJdQdCancel.Click
        Dim MainForm As New frmJdPqx
        MainForm.Show()
        Me.Dispose()
    End Sub

    Private Sub frmJdQdEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim inText As String
        Dim outText() As String
        inText = getTxt(AppPath & "参数文件\" & openFileName & "\平曲线参数.txt", 0)
        ' The fields are read by index, so a stored line with fewer than three comma-separated
        ' fields fails here with an index error.
        outText = Split(inText, ",")
        txtEditJdQdLc.Text = outText(0)
        txtEditJdQdX.Text = outText(1)
        txtEditJdQdY.Text = outText(2)
    End Sub
End Class
