Imports System.IO

Public Class UpgradeTests
    ''' <summary>
    ''' The folder beside the program that holds .ud upgrade scripts; Start recreates it empty for
    ''' each test.
    ''' </summary>
    ReadOnly update As String = Path.Combine(Application.StartupPath, "update")

    Function Open() As gpscaradmin.Form1
        Dim f = Start(Device())
        f.ToolStripButton4.PerformClick()
        Return f
    End Function

    Function Listed(ByVal f As gpscaradmin.Form1) As String()
        Return f.ListBox1.Items.Cast(Of String)().ToArray()
    End Function

    <Fact>
    Public Sub RefreshListsUdFilesAndMakesTheFolder()
        Dim f = Open()
        ' Deleting the folder checks that a refresh recreates it instead of failing.
        Directory.Delete(update)
        f.Button13.PerformClick()
        Assert.True(Directory.Exists(update))
        File.WriteAllText(Path.Combine(update, "a.ud"), "")
        File.WriteAllText(Path.Combine(update, "b.txt"), "")
        f.Button13.PerformClick()
        ' Only .ud files are listed, each by its name without the extension.
        Assert.Equal({"a"}, Listed(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub AddCopiesTheChosenFile()
        Dim f = Open()
        ' A random temp file with the .ud extension is picked through the open-file dialog with
        ' Choose.
        Dim chosen = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".ud")
        File.WriteAllText(chosen, "select 1")
        Answer(Choose(chosen))
        f.Button12.PerformClick()
        ' Imported copies are named from the current time down to the hour in yyMMddHH form,
        ' followed by a fixed suffix.
        Dim name = Now.ToString("yyMMddHH") & "导入"
        Assert.Equal({name}, Listed(f))
        Assert.Equal("select 1", File.ReadAllText(Path.Combine(update, name & ".ud")))
        f.Close()
    End Sub

    <Fact>
    Public Sub ApplyRunsEachLineAndShowsEachResult()
        Dim f = Open()
        ' Four lines: two valid statements, one blank line and one on a missing table; because
        ' item 2 holds the error, the blank line adds no entry.
        File.WriteAllLines(Path.Combine(update, "u.ud"), {"update site set sitebz='看灯' where a0188=3", "", "insert into ver values('2.4', '2026-12-01')", "update nosuch set a=1"})
        f.Button13.PerformClick()
        f.ListBox1.SetSelected(0, True)
        f.Button5.PerformClick()
        ' Each successful statement shows the number of rows it changed, one for each of these
        ' two.
        Assert.Equal({"1", "1"}, f.ListBox2.Items.Cast(Of Object).Take(2).Select(Function(i) i.ToString()))
        ' A failing statement shows the SQLite error text instead, and the completion label still
        ' appears afterwards.
        Assert.Contains("no such table", f.ListBox2.Items(2).ToString())
        Assert.Equal("升级完成，退出软件重新进入。", f.Label17.Text)
        Assert.Equal("看灯", f.runsql2("select sitebz from site where a0188=3"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ApplyWithNothingSelectedSaysSo()
        Dim f = Open()
        Answer("OK")
        f.Button5.PerformClick()
        Assert.Equal({"未选中！"}, Said)
        ' When no script is selected, nothing runs and ListBox2 stays empty.
        Assert.Equal(0, f.ListBox2.Items.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub DeleteSelectedRemovesTheFile()
        Dim f = Open()
        File.WriteAllText(Path.Combine(update, "u.ud"), "")
        f.Button13.PerformClick()
        f.ListBox1.SetSelected(0, True)
        f.删除所选ToolStripMenuItem1.PerformClick()
        Assert.False(File.Exists(Path.Combine(update, "u.ud")))
        Assert.Empty(Listed(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub DownloadBringsTheServersFiles()
        ' STUB_FTP names the folder behind the FTP server, and the program downloads .ud files
        ' from wwwroot/zennedex/sd/data under it.
        Dim served = Path.Combine(Environment.GetEnvironmentVariable("STUB_FTP"), "wwwroot/zennedex/sd/data")
        Directory.CreateDirectory(served)
        ' Old files are removed first so that only d1 and d2 are expected.
        For Each old In Directory.GetFiles(served) : File.Delete(old) : Next
        File.WriteAllText(Path.Combine(served, "d1.ud"), "select 1")
        File.WriteAllText(Path.Combine(served, "d2.ud"), "select 2")
        Dim f = Open()
        Answer()
        f.Button15.PerformClick()
        Assert.Empty(Said)
        ' The names are sorted before comparing, so the test does not depend on the listing order.
        Assert.Equal({"d1", "d2"}, Listed(f).OrderBy(Function(n) n))
        Assert.Equal("select 2", File.ReadAllText(Path.Combine(update, "d2.ud")))
        f.Close()
    End Sub
End Class
