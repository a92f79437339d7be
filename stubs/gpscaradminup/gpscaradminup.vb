'替身：厂家的更新程序 gpscaradminup.exe（另一个程序）。只表明自己被启动了：
'打印一行；设置了 STUB_LOG 时也在那个文件里记一行。
Module gpscaradminup
    Sub Main()
        Console.WriteLine("gpscaradminup stand-in started")
        Dim log As String = Environment.GetEnvironmentVariable("STUB_LOG")
        If log <> "" Then IO.File.AppendAllText(log, "gpscaradminup started" & vbLf)
    End Sub
End Module
