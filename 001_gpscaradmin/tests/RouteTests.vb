Imports System.IO

Public Class RouteTests
    ''' <summary>
    ''' Backup files in linebak beside the program; Start empties that folder, so only this test's
    ''' backups are counted.
    ''' </summary>
    Function Backups() As String()
        Return Directory.GetFiles(Path.Combine(Application.StartupPath, "linebak"))
    End Function

    <Fact>
    Public Sub BackUpWritesEachCheckedRoute()
        Dim f = Start(Device())
        f.ToolStripButton2.PerformClick()
        ' A device from mkdevice.lay starts with these two routes, and both are checked after the
        ' refresh because both get backed up.
        Assert.Equal({"东线", "西线"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Answer("OK")
        f.Button2.PerformClick()
        Assert.Equal({"完成"}, Said)
        Assert.Equal(2, Backups().Length)
        ' ListView2 shows the backup files, one item per file.
        Assert.Equal(2, f.ListView2.Items.Count)
        ' A backup file name contains the route name between underscores; the east route's file
        ' has three lines.
        Dim east = File.ReadAllLines(Backups().Single(Function(p) p.Contains("_东线_")))
        Assert.Equal(3, east.Length)
        f.Close()
    End Sub

    '打开路线管理，只备份东线
    Function BackedUpEast() As gpscaradmin.Form1
        Dim f = Start(Device())
        f.ToolStripButton2.PerformClick()
        ' With the second route unchecked only one backup is written, so ListView2.Items(0) in the
        ' callers is the east route's file.
        f.ListView1.Items(1).Checked = False
        Answer("OK")
        f.Button2.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub RestoreBringsBackADeletedRoute()
        Dim f = BackedUpEast()
        ' The route's points are captured before deletion so they can be compared with what the
        ' restore writes back.
        Dim before = f.runsqltb("select gps1, l_index, a0188 from line_mx where a01=1 order by l_index")
        f.runsql("delete from line where a01=1")
        f.runsql("delete from line_mx where a01=1")
        f.ListView2.Items(0).Selected = True
        ' No answers are queued, so any message box would be recorded in Said and closed with its
        ' last button; Said must stay empty.
        Answer()
        f.Button3.PerformClick()
        '恢复还没做完时再点一次
        f.Button3.PerformClick()
        ' The restore runs on BackgroundWorker1, so Wait pumps until it has finished before the
        ' results are checked.
        Wait(f)
        Assert.Empty(Said)
        Assert.Equal("恢复完成", f.ToolStripStatusLabel1.Text)
        Assert.Contains("东线", f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Dim a01 = f.runsql2("select a01 from line where linename='东线'")
        ' The restored route may get a new a01, so it is looked up by name and passed to the query
        ' as @p0.
        Dim after = f.runsqltb("select gps1, l_index, a0188 from line_mx where a01=@p0 order by l_index", a01)
        Assert.Equal(before.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)),
                     after.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
        f.Close()
    End Sub

    '设备上旧的数据库：两张表都少一列，插入失败
    <Fact>
    Public Sub RestoreReportsRowsThatCannotBeInserted()
        Dim f = BackedUpEast()
        f.runsql("delete from line where a01=1")
        ' With a column missing from each table, every insert made by the restore fails.
        f.runsql("alter table line drop column mood")
        f.runsql("alter table line_mx drop column bz5")
        f.ListView2.Items(0).Selected = True
        Answer()
        f.Button3.PerformClick()
        Wait(f)
        ' The route-add failure text and the texts that start with the failure prefix are counted
        ' separately, three of each.
        Assert.Equal(3, Said.Where(Function(s) s = "路线新加失败，请重新添加").Count())
        Assert.Equal(3, Said.Where(Function(s) s.StartsWith("失败")).Count())
        f.Close()
    End Sub

    <Fact>
    Public Sub RestoreOfAnExistingRouteIsRefused()
        Dim f = BackedUpEast()
        f.ListView2.Items(0).Selected = True
        ' The east route is still on the device, so the restore only reports that, and the route
        ' count stays at two.
        Answer("OK")
        f.Button3.PerformClick()
        Wait(f)
        Assert.Equal({"路线东线已存在"}, Said)
        ' runsql2 gives the scalar as SQLite returns it, a Long, so 2L is needed; a boxed Integer
        ' 2 would not equal it.
        Assert.Equal(2L, f.runsql2("select count(*) from line"))
        f.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesCheckedRoutesFromDevice()
        Dim f = Start(Device())
        f.ToolStripButton2.PerformClick()
        ' Only the second route stays checked, and the two Yes answers accept both confirmation
        ' boxes.
        f.ListView1.Items(0).Checked = False
        Answer("Yes", "Yes")
        f.ToolStripMenuItem1.PerformClick()
        Wait(f)
        Assert.Equal("删除完成", f.ToolStripStatusLabel1.Text)
        Assert.Equal({"东线"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' Deleting a route also removes its points from line_mx.
        Assert.Equal(0L, f.runsql2("select count(*) from line_mx where a01=2"))
        f.Close()
    End Sub

    <Fact>
    Public Sub DeleteBackupsSelectedThenAll()
        Dim f = Start(Device())
        f.ToolStripButton2.PerformClick()
        Answer("OK")
        f.Button2.PerformClick()
        f.ListView2.Items(0).Selected = True
        ' Only the selected backup's file and list item go; the delete-all item after it clears
        ' both the folder and the list.
        f.删除所选ToolStripMenuItem.PerformClick()
        Assert.Single(Backups())
        Assert.Equal(1, f.ListView2.Items.Count)
        f.删除全部ToolStripMenuItem.PerformClick()
        Assert.Empty(Backups())
        Assert.Equal(0, f.ListView2.Items.Count)
        f.Close()
    End Sub
End Class
