' Loads the open project's vertical-curve parameter file into a list, one record per line, and
' sends each menu action to the form that adds, edits, inserts or ends points. Each handler that
' leaves the list shows the next form and then disposes this one. The shared Calc.lstIndex tells
' the next form where to work: -1 means append, otherwise it holds the selected list index.
' Deleting passes the path and index to Calc.delTxt and then reloads the list.
Imports System.IO

Public Class frmSqx

    ''' <summary>
    ''' FileMode.Open throws if the parameter file does not exist.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Dim fs As New FileStream(Calc.AppPath + "参数文件\" + Calc.openFileName + "\竖曲线参数.txt", FileMode.Open)
        Dim sr As New StreamReader(fs, System.Text.Encoding.Default)
        Dim readerdata0 As String = sr.ReadToEnd()
        sr.Close()
        fs.Close()
        ' This is reset before either branch, so the add form appends instead of reusing an index
        ' left by an earlier insert or edit.
        Calc.lstIndex = -1
        ' An empty file has no start point, so the start-point form opens. Otherwise frmSqxAdd
        ' opens with Calc.lstIndex = -1 and appends.
        If readerdata0 = "" Then
            Dim Frm As New frmSqxQdAdd
            Frm.Show()
            Dispose()
        Else
            Dim Frm As New frmSqxAdd
            Frm.Show()
            Dispose()
        End If
    End Sub

    Private Sub frmSqx_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor
        Dim fs As New FileStream(Calc.AppPath + "参数文件\" + Calc.openFileName + "\竖曲线参数.txt", FileMode.Open)
        ' The list is cleared first because this handler also runs after a delete, on a list that
        ' is already filled.
        lstSqx.Items.Clear()
        Dim sr As New StreamReader(fs, System.Text.Encoding.Default)
        Dim readerdata As String = sr.ReadToEnd()
        sr.Close()
        fs.Close()
        ' Every record ends with vbCrLf, so the split leaves an empty last element. For example,
        ' two records split into 3 parts with UBound 2, and the loop adds only items 0 and 1.
        Dim strRec() As String = Split(readerdata, vbCrLf)
        If readerdata <> "" Then
            Dim n As Integer
            For n = 0 To UBound(strRec) - 1
                lstSqx.Items.Add(strRec(n))
            Next
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Cursor.Current = Cursors.WaitCursor
        Calc.getData()
        Cursor.Current = Cursors.Default
        Dispose()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' With no selection the text is empty and the message below is shown, but by then
        ' Calc.lstIndex has already been set to -1.
        Dim strSqx As String = lstSqx.Text
        Calc.lstIndex = lstSqx.SelectedIndex
        If strSqx <> "" Then
            ' Index 0 is the start point and the last index is the end point, and each has its own
            ' edit form. With a single record index 0 is tested first, so the start-point editor
            ' opens.
            If lstSqx.SelectedIndex = 0 Then
                Dim Frm1 As New frmSqxQdEdit
                Frm1.Show()
                Dispose()
            ElseIf lstSqx.SelectedIndex = lstSqx.Items.Count - 1 Then
                Dim Frm1 As New frmSqxZdEdit
                Frm1.Show()
                Dispose()
            Else
                Dim Frm1 As New frmSqxEdit
                Frm1.Show()
                Dispose()
            End If
        Else
            MsgBox("请先选择一个点！", MsgBoxStyle.OkOnly, "注意")
        End If
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        '删除
        If lstSqx.SelectedIndex < 0 Then
            MsgBox("请选择一个点！", MsgBoxStyle.OkOnly, "注意")
            Exit Sub
        End If
        If lstSqx.SelectedIndex = 0 Then
            MsgBox("起点不能删除，只能修改！", MsgBoxStyle.OkOnly, "注意")
            Exit Sub
        End If
        If lstSqx.SelectedIndex = lstSqx.Items.Count - 1 Then
            MsgBox("终点不能删除，只能修改！", MsgBoxStyle.OkOnly, "注意")
            Exit Sub
        End If
        Calc.lstIndex = lstSqx.SelectedIndex
        Dim jgJudgeDeljd As Integer
        jgJudgeDeljd = MsgBox("确认删除当前变坡点吗？", MsgBoxStyle.YesNo, "提示")
        If jgJudgeDeljd = vbYes Then
            ' The list index matches the record's line position, because the list was filled line
            ' by line from this same file.
            Calc.delTxt(Calc.AppPath + "参数文件\" + Calc.openFileName + "\竖曲线参数.txt", Calc.lstIndex)
            ' Calling the load handler directly refreshes the list from the changed file without
            ' opening a new form.
            frmSqx_Load(sender, e)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        '插入
        If lstSqx.SelectedIndex < 0 Then
            MsgBox("请选择一个点!", MsgBoxStyle.OkOnly, "注意")
            Exit Sub
        End If
        ' Any later index is accepted, including the last one; the add form gets it through
        ' Calc.lstIndex and passes it on to Calc.insertTxt.
        If lstSqx.SelectedIndex = 0 Then
            MsgBox("起点前不能插入变坡点!", MsgBoxStyle.OkOnly, "注意")
            Exit Sub
        End If
        Calc.lstIndex = lstSqx.SelectedIndex
        Dim Frm1 As New frmSqxAdd
        Frm1.Show()
        Dispose()
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        '终点
        Dim fs As New FileStream(Calc.AppPath + "参数文件\" + Calc.openFileName + "\竖曲线参数.txt", FileMode.Open)
        Dim sr As New StreamReader(fs, System.Text.Encoding.Default)
        Dim readerdata As String = sr.ReadToEnd()
        sr.Close()
        fs.Close()

        ' This is the same last-record test as in frmSqxAdd: three or more fields mean the end
        ' point is still missing. An empty file has no start point to end.
        If readerdata = "" Then
            MsgBox("请先添加起点！", MsgBoxStyle.OkOnly, "注意")
            Exit Sub
        End If
        Dim strLine() As String = Split(readerdata, vbCrLf)
        Dim strBpd() As String
        ' Length - 2 selects the last record because of the empty element after the final vbCrLf;
        ' for example, three records give four parts and the record at index 2.
        strBpd = Split(strLine(strLine.Length - 2), ",")
        If strBpd.Length > 2 Then
            Dim frm As New frmSqxZdAdd
            frm.Show()
            Dispose()
        Else
            MsgBox("终点参数已经添加！", MsgBoxStyle.OkOnly, "注意")
        End If

    End Sub
End Class
