''' <summary>
''' Edits the start mileage and start elevation, which are kept as a comma-separated pair in entry 0
''' of the vertical-curve parameter file in the opened project's folder. Load reads that entry into
''' the two boxes. OK checks the boxes and writes the pair back to entry 0 through ReplaceTxt. Both
''' OK and Cancel open a new frmSqx and dispose this form.
''' </summary>
Public Class frmSqxQdEdit
    Private Sub butOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOk.Click
        Dim zdlc As String
        Dim zdgc As String
        zdlc = Trim(txtQdlc.Text)
        zdgc = Trim(txtQdgc.Text)
        ' Empty fields get their own message before the numeric check runs.
        If zdlc = "" Then
            MsgBox("起点里程不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        If zdgc = "" Then
            MsgBox("起点高程不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        ' Both values must parse as numbers, and CDbl normalizes them, so 012.50 is saved as 12.5.
        If IsNumeric(zdlc) And (IsNumeric(zdgc)) Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ReplaceTxt(CDbl(zdlc) & "," & CDbl(zdgc), AppPath & "参数文件\" & openFileName & "\竖曲线参数.txt", 0)
            Dim frmsqx As New frmSqx
            frmsqx.Show()
            Me.Dispose()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Else
            MsgBox("参数应为数字！", MsgBoxStyle.OkOnly, "提示")
        End If
    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Dim frmsqx As New frmSqx
        frmsqx.Show()
        Me.Dispose()
    End Sub

    Private Sub frmSqxQdEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cockpit As String
        cockpit = getTxt(AppPath & "参数文件\" & openFileName & "\竖曲线参数.txt", 0)
        ' Entry 0 must contain a comma, or reading canshu(1) throws.
        Dim canshu As String() = Split(cockpit, ",")
        txtQdlc.Text = canshu(0)
        txtQdgc.Text = canshu(1)
    End Sub
End Class
