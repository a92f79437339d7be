''' <summary>
''' Lists device roots, each followed by a bar: ready removable drives first, then the
''' GPSCARADMIN_DEVICE folder when that variable is set.
''' </summary>
Public Class Class1
    '返回已就绪的可移动盘根目录，每个后跟 |；设置 GPSCARADMIN_DEVICE 指向的文件夹也作为设备返回
    Public Function getyd() As String
        Dim str As String = ""
        For Each drv As IO.DriveInfo In IO.DriveInfo.GetDrives()
            If drv.DriveType = IO.DriveType.Removable AndAlso drv.IsReady Then
                str += drv.RootDirectory.FullName & "|"
            End If
        Next
        Dim dev As String = Environment.GetEnvironmentVariable("GPSCARADMIN_DEVICE")
        If dev <> "" Then
            ' Trailing slashes are trimmed before one separator is added, so dev and dev/ both end
            ' up as dev plus exactly one separator.
            str += dev.TrimEnd("/"c, "\"c) & IO.Path.DirectorySeparatorChar & "|"
        End If
        Return str
    End Function
End Class
