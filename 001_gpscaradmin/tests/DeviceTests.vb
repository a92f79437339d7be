''' <summary>
''' Checks how the main form detects a device and shows its details. A device is a folder named by
''' GPSCARADMIN_DEVICE and laid out by mkdevice.lay. Plug(Nothing) clears that variable, and
''' deleting debug/gpsdll.dll makes the folder count as no device. One test runs the full
''' application startup. The others open Form1 through Ui.Start, click its buttons and let Answer
''' reply to message boxes, while Label2 shows whether a device is connected.
''' </summary>
Public Class DeviceTests
    <Fact>
    Public Sub ProgramStartsDisconnectedWithoutDevice()
        Plug(Nothing)
        Dim shown As String = Nothing
        ' Run blocks in its message loop, so the check is queued on a timer; it reads the label
        ' and closes the form, which lets Run return.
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
        ' The private conn field is read before the refresh so the test can see that the old
        ' connection ends up closed after Button1.
        Dim conn As Reflection.FieldInfo = GetType(gpscaradmin.Form1).GetField("conn", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim first As IDbConnection = conn.GetValue(f)
        f.Button1.PerformClick()
        Assert.Equal(ConnectionState.Closed, first.State)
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

    '焦点在当前页的控件上时，用工具栏换页（每一步经过不同的按钮）
    <Fact>
    Public Sub ToolbarSwitchesPagesWhileAControlInThePageHasFocus()
        Dim f = Start(Device())
        ' Each tuple gives the control to focus, the toolbar button to click and the page that
        ' must then be selected.
        Dim steps As (c As Control, button As ToolStripButton, page As TabPage)() = {
            (f.TextBox1, f.ToolStripButton5, f.TabPage4), (f.TextBox2, f.ToolStripButton6, f.TabPage5),
            (f.Button10, f.ToolStripButton4, f.TabPage3), (f.ListBox1, f.ToolStripButton7, f.TabPage6),
            (f.Button18, f.ToolStripButton1, f.TabPage1), (f.TextBox1, f.ToolStripButton2, f.TabPage2)}
        For Each s In steps
            f.ActiveControl = s.c
            s.button.PerformClick()
            Assert.Same(s.page, f.TabControl1.SelectedTab)
        Next
        f.Close()
    End Sub
End Class
