''' <summary>
''' Edits one X,Y pair stored as a line of 平曲线参数.txt under AppPath's 参数文件 folder for openFileName,
''' picked by lstIndex. Load splits that line into the two text boxes; OK checks both values and
''' writes them back through ReplaceTxt; OK and Cancel both then open a new frmJdPqx and dispose
''' this form.
''' </summary>
Public Class frmJdZdEdit

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

    Private Sub butEditJdZdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butEditJdZdOK.Click
        Dim newX1 As String = Me.txtEditJdZdX.Text.Trim
        Dim newY1 As String = Me.txtEditJdZdY.Text.Trim
        If newX1 = "" Then
            MsgBox("X坐标不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        If newY1 = "" Then
            MsgBox("Y坐标不能为空！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        ' Both values must be numeric. CDbl rewrites them before joining, so " 1.50" and "2" are
        ' saved as "1.5,2".
        If IsNumeric(newX1) And IsNumeric(newY1) Then
            Cursor.Current = Cursors.WaitCursor
            ReplaceTxt(CDbl(newX1) & "," & CDbl(newY1), AppPath & "参数文件\" & openFileName & "\平曲线参数.txt", lstIndex)
            Dim oFrmJdPqx As New frmJdPqx
            oFrmJdPqx.Show()
            Dispose()
            Cursor.Current = Cursors.Default
        Else
            MsgBox("参数应为数字！", MsgBoxStyle.OkOnly, "提示")
        End If
    End Sub

    Private Sub butEditJdZdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butEditJdZdCancel.Click
        Dim oFrmJdPqx As New frmJdPqx
        oFrmJdPqx.Show()
        Dispose()
    End Sub

    Private Sub frmJdZdEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim record As String
        record = getTxt(AppPath & "参数文件\" & openFileName & "\平曲线参数.txt", lstIndex)
        Dim oArray() As String
        oArray = Split(record, ",")
        ' The stored line needs at least two comma-separated fields, or index 1 does not exist.
        txtEditJdZdX.Text = oArray(0)
        txtEditJdZdY.Text = oArray(1)
    End Sub

End Class
