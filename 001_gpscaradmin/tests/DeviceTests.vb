Public Class DeviceTests
    <Fact>
    Public Sub ProgramStartsDisconnectedWithoutDevice()
        Plug(Nothing)
        Dim shown As String = Nothing
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               Dim main As gpscaradmin.Form1 = Application.OpenForms.OfType(Of gpscaradmin.Form1)().Single()
                               shown = main.Label2.Text
                               main.Close()
                           End Sub
        t.Start()
        Call New gpscaradmin.My.MyApplication().Run({})
        Assert.Equal("断开", shown)
    End Sub

    <Fact>
    Public Sub RefreshShowsDeviceIdAndVersions()
        Dim f = Start(Device())
        f.Button1.PerformClick()
        Assert.Equal("连接", f.Label2.Text)
        Assert.Equal("E30001-A-B", f.TextBox1.Text)
        Assert.Equal("3.1.2.0", f.Label5.Text)
        Assert.Equal("2.3  2026-11-30", f.Label7.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub FolderWithoutGpsdllIsNoDevice()
        Dim dev = Device()
        IO.File.Delete(IO.Path.Combine(dev, "debug", "gpsdll.dll"))
        Dim f = Start(dev)
        Answer("OK")
        f.ToolStripButton2.PerformClick()
        Assert.Equal({"没有设备连接！"}, Said)
        Assert.Equal("断开", f.Label2.Text)
        f.Close()
    End Sub
End Class
