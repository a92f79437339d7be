'downjd 的调用示例：把网址放进 Label3，显示对话框，再打印 Label1 上的结果。
'用法：downjdexample [网址]
Module downjdexample
    Sub Main(ByVal args() As String)
        Dim dlg As New gpscaradmin.downjd
        If args.Length > 0 Then dlg.Controls("Label3").Text = args(0)
        dlg.ShowDialog()
        Console.WriteLine(dlg.Controls("Label1").Text)
    End Sub
End Module
