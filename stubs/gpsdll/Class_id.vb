'替身：设备上的 gpsdll.dll。真设备从硬件读编号；这里从同一文件夹的 id.txt 读（四行：id、sn、sn1、sn2）。
Public Class Class_id
    Function part(ByVal i As Integer) As String
        Dim dir As String = IO.Path.GetDirectoryName(GetType(Class_id).Assembly.Location)
        Return IO.File.ReadAllLines(IO.Path.Combine(dir, "id.txt"))(i)
    End Function
    Public Function get_id(ByVal s As String) As String
        Return part(0)
    End Function
    Public Function get_sn(ByVal s As String) As String
        Return part(1)
    End Function
    Public Function get_sn1(ByVal s As String) As String
        Return part(2)
    End Function
    Public Function get_sn2(ByVal s As String) As String
        Return part(3)
    End Function
End Class
