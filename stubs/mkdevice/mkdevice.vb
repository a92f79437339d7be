'替身设备的布置工具：在文件夹里放 debug/gpsdll.dll、debug/gpscar.exe 和编号文件 debug/id.txt，
'再用程序自己的数据库驱动按 appdata.sql 建好加密的 debug/appdata.db。
'用法：mkdevice <文件夹> [id sn sn1 sn2]
Imports System.Data.SQLite

Public Module mkdevice
    Sub Main(ByVal args() As String)
        lay(args(0), If(args.Length > 1, args.Skip(1).ToArray(), {"E3", "0001", "-A", "-B"}))
    End Sub

    Public Sub lay(ByVal folder As String, ByVal id() As String)
        Dim here As String = AppDomain.CurrentDomain.BaseDirectory
        Dim debug As String = IO.Path.Combine(folder, "debug")
        IO.Directory.CreateDirectory(debug)
        IO.File.Copy(IO.Path.Combine(here, "gpsdll.dll"), IO.Path.Combine(debug, "gpsdll.dll"), True)
        IO.File.Copy(IO.Path.Combine(here, "gpscar.exe"), IO.Path.Combine(debug, "gpscar.exe"), True)
        IO.File.WriteAllLines(IO.Path.Combine(debug, "id.txt"), id)
        Dim db As String = IO.Path.Combine(debug, "appdata.db")
        IO.File.Delete(db)
        Using conn As New SQLiteConnection("Data Source=" & db & ";Version=3;Password=<db-password>")
            conn.Open()
            Using cmd As New SQLiteCommand(IO.File.ReadAllText(IO.Path.Combine(here, "appdata.sql")), conn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Module
