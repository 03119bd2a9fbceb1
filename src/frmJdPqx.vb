' Shows each line of the curve parameter file under AppPath and openFileName as a list entry, with
' the first entry as the start point and the last as the end point, and routes the user to the
' add, edit, insert or delete forms. Each handler rereads the file rather than trusting the list,
' sets the shared lstIndex to tell the next form which line it works on, then shows that form and
' disposes this one. The start and end entries can be edited but not deleted.
Partial Public Class frmJdPqx

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

    Private Sub frmJdPqx_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor
        ' FileMode.Open throws if the parameter file does not exist yet, so the load fails rather
        ' than showing an empty list.
        Dim fs As New IO.FileStream(AppPath & "参数文件\" & openFileName & "\平曲线参数.txt", IO.FileMode.Open)
        lstJdpqx.Items.Clear()
        Dim lstData As String
        Dim mySr As New IO.StreamReader(fs, System.Text.Encoding.Default)
        Dim Fline As String
        Dim SplitNum As Int32
        Dim SplitLine() As String
        Fline = mySr.ReadToEnd
        mySr.Close()
        fs.Close()
        ' Every written line ends in CrLf, so Split leaves an empty last element; the loop stops
        ' before it, e.g. "a\r\nb\r\n" gives three elements and adds only a and b.
        SplitLine = Split(Fline, vbCrLf)
        ' An empty file leaves the list empty.
        If Fline <> "" Then
            For SplitNum = 0 To UBound(SplitLine) - 1
                lstData = SplitLine(SplitNum)
                lstJdpqx.Items.Add(lstData)
            Next
        End If
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Cursor.Current = Cursors.WaitCursor
        getData()
        Cursor.Current = Cursors.Default
        ' The form is closed after getData returns, so the list is not shown again.
        Dispose()
    End Sub

    ''' <summary>
    ''' Empty Text means nothing is selected; with a single entry, index 0 is also the last, and the
    ''' start editor wins because it is checked first.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim lstpqx As String
        lstpqx = lstJdpqx.Text
        ' lstIndex is set before the branch so that whichever editor opens can read the chosen
        ' line.
        lstIndex = lstJdpqx.SelectedIndex
        If lstpqx <> "" Then
            If lstJdpqx.SelectedIndex = 0 Then
                Dim formJdQdEdit As New frmJdQdEdit
                formJdQdEdit.Show()
                Dispose()
            ElseIf lstJdpqx.SelectedIndex = lstJdpqx.Items.Count - 1 Then
                Dim formJdZdEdit As New frmJdZdEdit
                formJdZdEdit.Show()
                Dispose()
            Else
                Dim formJdEdit As New frmJdEdit
                formJdEdit.Show()
                Dispose()
            End If
        Else
            MsgBox("请先选择一个点！", MsgBoxStyle.OkOnly, "注意")
        End If
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        If lstJdpqx.SelectedIndex < 0 Then
            MsgBox("请选择一个点！", MsgBoxStyle.OkOnly, "注意")
        ElseIf lstJdpqx.SelectedIndex = 0 Then
            MsgBox("起点不能删除，只能修改！", MsgBoxStyle.OkOnly, "注意")
        ElseIf lstJdpqx.SelectedIndex = lstJdpqx.Items.Count - 1 Then
            MsgBox("终点不能删除，只能修改！", MsgBoxStyle.OkOnly, "注意")
        Else
            lstIndex = lstJdpqx.SelectedIndex
            If MsgBox("确认删除当前交点吗？", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
                ' delTxt is given the file path and the list index, and the list index matches the
                ' file line because the load handler adds lines in order; the load handler then
                ' rebuilds the list from the file.
                delTxt(AppPath & "参数文件\" & openFileName & "\平曲线参数.txt", lstIndex)
                frmJdPqx_Load(sender, e)
            End If
        End If
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Dim fs As New IO.FileStream(AppPath & "参数文件\" & openFileName & "\平曲线参数.txt", IO.FileMode.Open)
        Dim Fline As String
        Dim mySr As New IO.StreamReader(fs, System.Text.Encoding.Default)
        Fline = mySr.ReadToEnd
        mySr.Close()
        fs.Close()
        ' An empty file has no start point yet, so the start point form is opened instead of the
        ' general new point form.
        If Fline = "" Then
            Dim formJdQdAdd As New frmJdQdAdd
            formJdQdAdd.Show()
            Dispose()
        Else
            ' lstIndex 0 is the same value the start point form sets when it goes on to add
            ' further points.
            lstIndex = 0
            Dim formNewJD As New frmNewJD
            formNewJD.Show()
            Dispose()
        End If
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Dim fs As New IO.FileStream(AppPath & "参数文件\" & openFileName & "\平曲线参数.txt", IO.FileMode.Open)
        Dim mySr As New IO.StreamReader(fs, System.Text.Encoding.Default)
        Dim Fline As String
        Fline = mySr.ReadToEnd
        mySr.Close()
        fs.Close()
        Dim SplitLine() As String
        SplitLine = Split(Fline, vbCrLf)
        Dim strJd() As String
        ' Because of the trailing CrLf, Length - 2 is the last written line. Three or more fields,
        ' as a start line has, mean no end point has been added. An empty file has no start point
        ' to end.
        If Fline = "" Then
            MsgBox("请先添加起点！", MsgBoxStyle.OkOnly, "注意")
            Exit Sub
        End If
        ' For a file "0,1,2\r\n", Split gives {"0,1,2", ""}, Length 2, so index 0 is read.
        strJd = Split(SplitLine(SplitLine.Length - 2), ",")
        If strJd.Length > 2 Then
            Dim formJdZdAdd As New frmJdZdAdd
            formJdZdAdd.Show()
            Dispose()
        Else
            MsgBox("终点参数已经添加！", MsgBoxStyle.OkOnly, "注意")
        End If
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Unlike delete, the last entry may be selected, so a point can be inserted before the end
        ' point.
        If lstJdpqx.SelectedIndex < 0 Then
            MsgBox("请选择一个交点!", MsgBoxStyle.OkOnly, "注意")
        ElseIf lstJdpqx.SelectedIndex = 0 Then
            MsgBox("起点前不能插入交点!", MsgBoxStyle.OkOnly, "注意")
        Else
            lstIndex = lstJdpqx.SelectedIndex
            Dim formNewJD As New frmNewJD
            formNewJD.Show()
            Dispose()
        End If
    End Sub
End Class
