Imports System.IO

Public Class UpdateTests
    '在替身网站上放一个文件
    Sub Serve(ByVal name As String, ByVal text As String)
        ' Files go under the folder named by STUB_WWW, with name as the relative path, and any
        ' subfolders are created.
        Dim file As String = Path.Combine(Environment.GetEnvironmentVariable("STUB_WWW"), name)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, text)
    End Sub

    '替身浏览器和更新程序在 STUB_LOG 里记下的那一行（最多等 10 秒）
    Function Logged() As String
        ' Only chooses a fresh log path and exports it as STUB_LOG; nothing is written until a
        ' launched program appends its line.
        Dim log As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Environment.SetEnvironmentVariable("STUB_LOG", log)
        Return log
    End Function

    Function Soon(ByVal log As String) As String
        ' If the file never appears, an empty string is returned, so the assertion fails instead
        ' of the test hanging.
        For i = 1 To 100
            If IO.File.Exists(log) Then Return IO.File.ReadAllText(log).Trim()
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function

    <Fact>
    Public Sub AboutShowsTheVersion()
        Dim f = Start(Nothing)
        f.ToolStripButton7.PerformClick()
        Assert.Same(f.TabPage6, f.TabControl1.SelectedTab)
        ' The About page shows the program assembly's own version, so the expected text is read
        ' the same way.
        Assert.Equal(GetType(gpscaradmin.Form1).Assembly.GetName().Version.ToString(), f.Label20.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub NewerVersionStartsTheUpdaterAndCloses()
        Dim log = Logged()
        Serve("kbsupdate/kbsadmin/var.txt", "9.0.0.0")
        Dim f = Start(Nothing)
        f.ToolStripButton7.PerformClick()
        Answer("OK")
        f.Button18.PerformClick()
        Assert.Equal({"有更新"}, Said)
        ' The form has already closed by the time the updater's line is written, which is why the
        ' log is polled with Soon.
        Assert.True(f.IsDisposed)
        Assert.Equal("gpscaradminup started", Soon(log))
    End Sub

    <Fact>
    Public Sub NoNewerVersionSaysLatest()
        ' With an older version served, no message box appears; the result is shown on Button18's
        ' own text.
        Serve("kbsupdate/kbsadmin/var.txt", "0.9.0.0")
        Dim f = Start(Nothing)
        f.ToolStripButton7.PerformClick()
        f.Button18.PerformClick()
        Assert.Equal("已是最新版本！", f.Button18.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ProgramUpdateExtractsIntoTheDevice()
        Dim files As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(files)
        IO.File.WriteAllText(Path.Combine(files, "a.txt"), "A")
        IO.File.WriteAllText(Path.Combine(files, "gpscar.ini"), "B")
        ' The device-program update reads its version from upfile/var.txt and its package from
        ' s3up.zip in the same folder.
        Serve("kbsupdate/s3/upfile/var.txt", "9.9.9.9")
        Dim zip As String = Path.Combine(Environment.GetEnvironmentVariable("STUB_WWW"), "kbsupdate/s3/upfile/s3up.zip")
        ' Built from a flat folder with no recursion and an empty filter, so both files sit at the
        ' zip root and land directly in the device's debug folder.
        Call New ICSharpCode.SharpZipLib.Zip.FastZip().CreateZip(zip, files, False, "")
        Dim dev = Device()
        Dim f = Start(dev)
        ' Yes accepts the offered update and OK closes the completion box.
        Answer("Yes", "OK")
        f.Button16.PerformClick()
        Assert.Equal({"有更新文件是否更新", "更新完成"}, Said)
        Assert.Equal("A", IO.File.ReadAllText(Path.Combine(dev, "debug", "a.txt")))
        Assert.Equal("B", IO.File.ReadAllText(Path.Combine(dev, "debug", "gpscar.ini")))
        f.Close()
    End Sub

    <Fact>
    Public Sub LinkOpensThePageInTheBrowser()
        Dim log = Logged()
        Dim f = Start(Nothing)
        ' LinkClicked is raised through the protected OnLinkClicked by reflection, for the first
        ' link of LinkLabel1, just as a click would.
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(f.LinkLabel1, {New LinkLabelLinkClickedEventArgs(f.LinkLabel1.Links(0))})
        Assert.Equal("browser http://www.veltetro.example", Soon(log))
        f.Close()
    End Sub

    <Fact>
    Public Sub ExitClosesTheProgram()
        Dim f = Start(Nothing)
        ' The exit button closes and disposes the form, so no Close call follows.
        f.ToolStripButton3.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub
End Class
