' Edits one comma-separated pair in the vertical-curve parameter file chosen by the shared
' AppPath, openFileName and lstIndex. Load reads that entry into two text boxes. OK checks that
' both values are non-empty and numeric, then writes them back at the same index. Both OK and
' Cancel then open a new frmSqx and dispose this form.
Option Explicit On
Public Class frmSqxZdEdit

    Private Sub butOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOk.Click
        Dim zdl As String
        Dim zdh As String

        zdl = txtZdlc.Text.Trim
        zdh = txtZdgc.Text.Trim
        If zdl = "" Then
            MsgBox("终点里程不能为空！", , "提示")
        Else
            If zdh = "" Then
                MsgBox("终点高程不能为空！", , "提示")
            Else
                ' Only the trimmed text is checked, and its value is written.
                If IsNumeric(zdl) And IsNumeric(zdh) Then
                    Cursor.Current = Cursors.WaitCursor
                    ' CDbl normalises each value before the two are joined, so the inputs "100.50"
                    ' and "5" are stored as "100.5,5".
                    ReplaceTxt(CDbl(zdl) & "," & CDbl(zdh), AppPath & "参数文件\" & openFileName & "\" & "竖曲线参数.txt", lstIndex)
                    Dim frmSqxx As New frmSqx
                    frmSqxx.Show()
                    Me.Dispose()
                    Cursor.Current = Cursors.Default
                Else
                    MsgBox("参数应为数字！", , "提示")
                End If
            End If
        End If
    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Dim frmSqxx As New frmSqx
        frmSqxx.Show()
        Me.Dispose()

    End Sub
    Private Sub frmSqxZdEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ztmp As String
        Dim zarr() As String

        ztmp = getTxt(AppPath & "参数文件\" & openFileName & "\" & "竖曲线参数.txt", lstIndex)
        zarr = Split(ztmp, ",")

        ' Expects the stored entry to hold at least two comma-separated fields, and only the first
        ' two are shown.
        txtZdlc.Text = zarr(0)
        txtZdgc.Text = zarr(1)

    End Sub
End Class
