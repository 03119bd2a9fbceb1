' Lists the open project's plane-curve parameter file, one line per entry, read whole with the
' system default encoding. It then either hands the chosen row to a new frmJmEdit through the
' shared lstIndex, or calls getData, and in both cases it closes itself.
Partial Public Class frmJmPqx

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' 每行一项，按文件顺序显示，列表序号即 frmJmEdit 的行号。
    ''' </summary>
    Private Sub frmJmPqx_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor
        Dim fs As New IO.FileStream(AppPath & "参数文件\" & openFileName & "\平曲线参数.txt", IO.FileMode.Open)
        lstJmpqx.Items.Clear()
        Dim mySr As New IO.StreamReader(fs, System.Text.Encoding.Default)
        Dim Fline As String
        Dim SplitNum As Int32
        Dim SplitLine() As String
        Fline = mySr.ReadToEnd
        mySr.Close()
        fs.Close()
        SplitLine = Split(Fline, vbCrLf)
        If Fline <> "" Then
            ' Text that ends in CrLf splits into one extra empty element, so two lines give UBound
            ' 2 and the loop stops one short.
            For SplitNum = 0 To UBound(SplitLine) - 1
                lstJmpqx.Items.Add(SplitLine(SplitNum))
            Next
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If lstJmpqx.Text <> "" Then
            lstIndex = lstJmpqx.SelectedIndex
            Dim formJmEdit As New frmJmEdit
            formJmEdit.Show()
            Dispose()
        Else
            MsgBox("请先选择一个点！", MsgBoxStyle.OkOnly, "注意")
        End If
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Cursor.Current = Cursors.WaitCursor
        ' getData reloads the parameters, so later pdqx calls use the edited rows, as the
        ' block-method test checks.
        getData()
        Cursor.Current = Cursors.Default
        Dispose()
    End Sub
End Class
