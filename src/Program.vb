''' <summary>
''' 程序入口：运行 frmMain 的默认实例，其他窗体都写入这个实例。
''' </summary>
Module Program
    Sub Main()
        Application.Run(frmMain)
    End Sub
End Module
