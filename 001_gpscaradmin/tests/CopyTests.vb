Imports System.IO

''' <summary>
''' Exercises the copy buttons between the device's debug/appdata.db and the bakapp copy beside the
''' program, and the wizard that copies one device to another.
''' </summary>
Public Class CopyTests
    Function Db(ByVal dev As String) As String
        Return Path.Combine(dev, "debug", "appdata.db")
    End Function

    ''' <summary>
    ''' Start empties bakapp before every test, so this file exists only after a copy to the
    ''' computer or a write in the test itself.
    ''' </summary>
    ReadOnly bak As String = Path.Combine(Application.StartupPath, "bakapp", "appdata.db")

    Function Open(ByVal dev As String) As gpscaradmin.Form1
        Dim f = Start(dev)
        f.ToolStripButton6.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub BackUpToComputerCopiesTheDatabase()
        Dim dev = Device()
        Dim f = Open(dev)
        ' Yes confirms the copy and OK closes the completion box; Said then holds both texts in
        ' order.
        Answer("Yes", "OK")
        f.Button14.PerformClick()
        Assert.Equal({"将机器里的数据复制到电脑上！！", "完成！"}, Said)
        Assert.Equal(File.ReadAllBytes(Db(dev)), File.ReadAllBytes(bak))
        f.Close()
    End Sub

    <Fact>
    Public Sub ComputerToDeviceCopiesTheBackup()
        Dim dev = Device()
        Dim f = Open(dev)
        File.WriteAllBytes(bak, {1, 2, 3})
        ' Only two boxes are expected here; the test checks their count, not their texts.
        Answer("OK", "No")
        f.Button11.PerformClick()
        Assert.Equal(2, Said.Count)
        Assert.Equal({1, 2, 3}, File.ReadAllBytes(Db(dev)))
        f.Close()
    End Sub

    <Fact>
    Public Sub ComputerToDeviceWithoutBackupSaysSo()
        Dim dev = Device()
        Dim f = Open(dev)
        Dim before = File.ReadAllBytes(Db(dev))
        ' With bakapp empty the copy stops with a message, and the device database must stay
        ' byte-for-byte as it was.
        Answer("OK", "OK")
        f.Button11.PerformClick()
        Assert.Equal("电脑上未发现在数据库文件!", Said.Last())
        Assert.Equal(before, File.ReadAllBytes(Db(dev)))
        f.Close()
    End Sub

    <Fact>
    Public Sub WizardCopiesTheSourceToTheNextDevice()
        Dim source = Device()
        Dim target = Device()
        Dim f = Open(source)
        ' Renaming route a01=1 on the source makes the later listing show whether the source's
        ' data reached the target.
        f.runsql("update line set linename='北线' where a01=1")
        ' The second answer is a function: Tick runs it before clicking, so the target folder is
        ' plugged in only once that dialog is open.
        Answer("Yes", Function()
                          Plug(target)
                          Return "Yes"
                      End Function, "No")
        f.Button10.PerformClick()
        Assert.Equal(3, Said.Count)
        ' GPSCARADMIN_DEVICE now names the target, so this refresh lists the target's routes,
        ' which must include the renamed one.
        f.ToolStripButton2.PerformClick()
        Assert.Equal({"北线", "西线"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        f.Close()
    End Sub
End Class
