''' <summary>
''' Checks five required cone-slope inputs, stores all nine values in shared variables, calls pdqx
''' with the chainage, copies n into zpfwj and opens frmZpfy.
''' </summary>
Public Class frmZp

    Private Sub butZpBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butZpBack.Click
        Me.Dispose()
    End Sub

    Private Sub butZpNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butZpNext.Click
        ' A blank or whitespace-only box among these five stops here, before any value is stored.
        If txtPdlc.Text.Trim = "" Or txtPdgc.Text.Trim = "" Or txtJzkd.Text.Trim = "" Or txtZpsc.Text.Trim = "" Or txtZpsd.Text.Trim = "" Then
            MsgBox("坡顶里程,高程，距中宽度以及上段锥坡长短轴坡度必须输入！", MsgBoxStyle.OkOnly, "注意")
            Exit Sub
        End If
        zplc = txtPdlc.Text.Trim
        zpgc = txtPdgc.Text.Trim
        zpkd = txtJzkd.Text.Trim
        sdzpcz = txtZpsc.Text.Trim
        sdzpdz = txtZpsd.Text.Trim
        ' Optional boxes left blank become 0.
        If txtZppk.Text.Trim = "" Then
            zppt = 0
        Else
            zppt = txtZppk.Text.Trim
        End If
        If txtZpxc.Text.Trim = "" Then
            xdzpcz = 0
        Else
            xdzpcz = txtZpxc.Text.Trim
        End If
        If txtZpxd.Text.Trim = "" Then
            xdzpdz = 0
        Else
            xdzpdz = txtZpxd.Text.Trim
        End If
        If txtZpgd.Text.Trim = "" Then
            zpgd = 0
        Else
            zpgd = txtZpgd.Text.Trim
        End If
        ' Runs after all nine values are stored and before zpfwj takes n.
        pdqx(zplc, 0, 0)

        zpfwj = n
        Dim nextForm As New frmZpfy
        ' Show is non-modal, so this form stays open until Back disposes it.
        nextForm.Show()
    End Sub
End Class
