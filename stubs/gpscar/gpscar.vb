'替身：设备上的 gpscar.exe（设备程序）。只带文件版本，什么也不做。
Module gpscar
    Sub Main()
    End Sub
End Module
