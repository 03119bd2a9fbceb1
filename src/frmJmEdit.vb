' Lets the user edit one record from a project's parameter file, held as seven comma-separated
' numbers, and write it back. Load reads the line at Calc.lstIndex from the file under
' Calc.openFileName and fills one text box per field. OK checks the fields and writes them back to
' that same line. OK and Cancel both reopen frmJmPqx and dispose this form, so Calc.openFileName
' and Calc.lstIndex must be set before this form opens.
Option Strict Off
Option Explicit On
Public Class frmJmEdit

    Private Sub butJmEditOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butJmEditOK.Click
        Dim s1, s2, s3, s4, s5, s6, s7 As String, l1, l2 As Double

        s1 = txtJmEditQdlc.Text.Trim()
        s2 = txtJmEditZdlc.Text.Trim()
        s3 = txtJmEditX.Text.Trim()
        s4 = txtJmEditY.Text.Trim()
        s5 = txtJmEditFwj.Text.Trim()
        s6 = txtJmEditQdr.Text.Trim()
        s7 = txtJmEditZdr.Text.Trim()


        ' Fields are checked in form order and only the first empty one is reported; with both X
        ' and Y empty, only the X message appears.
        If s1 = "" Then
            MsgBox("起点里程不能为空！", , "提示")
            Exit Sub
        End If
        If s2 = "" Then
            MsgBox("终点里程不能为空！", , "提示")
            Exit Sub
        End If
        If s3 = "" Then
            MsgBox("起点X坐标不能为空！", , "提示")
            Exit Sub
        End If
        If s4 = "" Then
            MsgBox("起点Y坐标不能为空！", , "提示")
            Exit Sub
        End If
        If s5 = "" Then
            MsgBox("起点方位角不能为空！", , "提示")
            Exit Sub
        End If
        If s6 = "" Then
            MsgBox("起点半径不能为空！", , "提示")
            Exit Sub
        End If
        If s7 = "" Then
            MsgBox("终点半径不能为空！", , "提示")
            Exit Sub
        End If


        ' The non-short-circuit And tests all seven values, and any non-numeric one rejects the
        ' whole save.
        If IsNumeric(s1) And IsNumeric(s2) And IsNumeric(s3) And IsNumeric(s4) And IsNumeric(s5) And IsNumeric(s6) And IsNumeric(s7) Then
            ' Re-trimming the text box gives the same value as s1, so this matches the checked
            ' string.
            l1 = CDbl(txtJmEditQdlc.Text.Trim())
            l2 = CDbl(txtJmEditZdlc.Text.Trim())

            Cursor.Current = Cursors.WaitCursor
            ' Writes the values, in the same seven-field comma order Load splits on, to the same
            ' file and line index. A thousands separator is not written, so it never splits a field.
            Calc.ReplaceTxt(l1 & "," & l2 & "," & CDbl(s3) & "," & CDbl(s4) & "," & CDbl(s5) & "," & CDbl(s6) & "," & CDbl(s7), Calc.AppPath & "参数文件\" & Calc.openFileName & "\平曲线参数.txt", Calc.lstIndex)

            Dim ff As New frmJmPqx()
            ff.Show()
            Dispose()
            Cursor.Current = Cursors.Default
        Else
            MsgBox("数据应为数字！", , "提示")
        End If
    End Sub

    ''' <summary>
    ''' Leaves the file untouched and returns to the list form.
    ''' </summary>
    Private Sub butJmEditCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butJmEditCancel.Click

        Dim a As New frmJmPqx()
        a.Show()
        Dispose()
    End Sub

    Private Sub frmJmEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim s As String, sp() As String

        s = Calc.getTxt(Calc.AppPath & "参数文件\" & Calc.openFileName & "\平曲线参数.txt", Calc.lstIndex)

        ' Expects at least seven fields; any beyond the seventh are not shown and are dropped on
        ' the next save.
        sp = Split(s, ",", -1)
        txtJmEditQdlc.Text = sp(0)
        txtJmEditZdlc.Text = sp(1)
        txtJmEditX.Text = sp(2)
        txtJmEditY.Text = sp(3)
        txtJmEditFwj.Text = sp(4)
        txtJmEditQdr.Text = sp(5)
        txtJmEditZdr.Text = sp(6)

    End Sub
End Class
