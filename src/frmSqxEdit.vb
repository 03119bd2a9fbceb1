''' <summary>
''' Edits one stored vertical-curve row. On load, it reads the line at lstIndex from the parameter
''' file in the openFileName folder and splits it into the chainage, elevation and radius boxes. OK
''' validates the three boxes and writes them back as one comma-joined line, and both buttons
''' replace this form with a new frmSqx.
''' </summary>
Public Class frmSqxEdit

    Private Sub butSqxEditCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSqxEditCancel.Click
        Dim frmSqxQx As New frmSqx
        frmSqxQx.Show()
        Me.Dispose()
    End Sub

    Private Sub butSqxEditOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSqxEditOk.Click
        Dim SqxBjEdit, SqxGcEdit, SqxLcEdit As String
        SqxLcEdit = txtSqxLcEdit.Text.Trim
        SqxGcEdit = txtSqxGcEdit.Text.Trim
        SqxBjEdit = txtSqxBjEdit.Text.Trim
        If SqxLcEdit = "" Then
            MsgBox("变坡点里程不能为空！", , "提示")
        Else
            If SqxGcEdit = "" Then
                MsgBox("变坡点高程不能为空！", , "提示")
            Else
                If SqxBjEdit = "" Then
                    MsgBox("竖曲线半径不能为空！", , "提示")
                Else
                    ' All three boxes must be numeric, and CDbl then normalises each value before
                    ' joining, so "1200.50" is stored as "1200.5".
                    If IsNumeric(SqxLcEdit) And IsNumeric(SqxGcEdit) And IsNumeric(SqxBjEdit) Then
                        Cursor.Current = Cursors.WaitCursor
                        ' Passes the same path and lstIndex that the Load handler gave getTxt, so
                        ' the edit targets the row that was loaded.
                        ReplaceTxt(CDbl(SqxLcEdit) & "," & CDbl(SqxGcEdit) & "," & CDbl(SqxBjEdit), AppPath & "参数文件\" & openFileName & "\" & "竖曲线参数.txt", lstIndex)
                        Dim frm As New frmSqx
                        frm.Show()
                        Me.Dispose()
                        Cursor.Current = Cursors.Default
                    Else
                        MsgBox("参数应为数字！", , "提示")
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub frmSqxEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strLine As String = getTxt(AppPath & "参数文件\" & openFileName & "\" & "竖曲线参数.txt", lstIndex)
        Dim strCon() As String
        strCon = Split(strLine, ",")
        ' This expects the line to hold at least three comma-separated fields, in the order
        ' chainage, elevation, radius.
        txtSqxLcEdit.Text = strCon(0)
        txtSqxGcEdit.Text = strCon(1)
        txtSqxBjEdit.Text = strCon(2)
    End Sub

End Class
