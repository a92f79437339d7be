Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class DownjdTests
    ''' <summary>
    ''' downjd saves into the down folder beside the program under a fixed name, whatever file name
    ''' the URL has.
    ''' </summary>
    ReadOnly saved As String = Path.Combine(Application.StartupPath, "down", "E3XECac3.zip")

    '像调用者那样：填上网址（Nothing 为不填），显示对话框，读出 Label1 上的结果
    Function Download(ByVal url As String, Optional ByVal cancel As Boolean = False) As String
        ' Gives this thread a WinForms synchronization context, so work posted from other threads
        ' during ShowDialog runs here.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim dlg As New gpscaradmin.downjd
        If url IsNot Nothing Then dlg.Controls("Label3").Text = url
        ' Clicking Button2 as soon as the dialog is shown cancels the download; Find with True
        ' also searches nested controls.
        If cancel Then AddHandler dlg.Shown, Sub() CType(dlg.Controls.Find("Button2", True)(0), Button).PerformClick()
        dlg.ShowDialog()
        Return dlg.Controls("Label1").Text
    End Function

    <Fact>
    Public Sub DownloadsTheAddressIntoDown()
        ' The array has 70001 bytes, and the fixed seed 7 makes the content the same on every run.
        Dim bytes(70000) As Byte
        Call New Random(7).NextBytes(bytes)
        Dim served As String = Path.Combine(Environment.GetEnvironmentVariable("STUB_WWW"), "kbsupdate", "pack.zip")
        Directory.CreateDirectory(Path.GetDirectoryName(served))
        File.WriteAllBytes(served, bytes)
        Assert.Equal("E3XECac3.zip", Download("http://www.evterix.example/kbsupdate/pack.zip"))
        Assert.Equal(bytes, File.ReadAllBytes(saved))
    End Sub

    <Fact>
    Public Sub FailedDownloadIsSystemCancel()
        ' A file missing on the server ends the dialog with the system-cancel text in Label1.
        Assert.Equal("系统取消", Download("http://www.evterix.example/kbsupdate/nosuch.zip"))
    End Sub

    <Fact>
    Public Sub NoAddressIsUserCancel()
        ' If Label3 is never set, the dialog ends with the user-cancel text.
        Assert.Equal("用户取消", Download(Nothing))
    End Sub

    <Fact>
    Public Sub CancelButtonIsUserCancel()
        '一个只接受连接、从不回答的服务器，下载就一直在进行
        Dim silent As New TcpListener(IPAddress.Loopback, 0)
        silent.Start()
        ' Port 0 lets the OS pick a free port, which is then read back from LocalEndpoint.
        Dim port = CType(silent.LocalEndpoint, IPEndPoint).Port
        Assert.Equal("用户取消", Download("http://127.0.0.1:" & port & "/big.zip", cancel:=True))
        silent.Stop()
    End Sub
End Class
