''' <summary>
''' Checks the site page opened with ToolStripButton5, where FlowLayoutPanel1 holds one button per
''' site with the site's number in Tag. Clicking a button loads that site's fields into the editor.
''' Button9 and Button7 toggle values that they show in their own text. Button8 saves to the site
''' table and moves to the next site. SecondSite is the shared setup for the editing tests.
''' </summary>
Public Class SiteTests
    Function Open() As gpscaradmin.Form1
        Dim f = Start(Device())
        f.ToolStripButton5.PerformClick()
        Return f
    End Function

    '打开站点管理，点第二个站点
    Function SecondSite() As gpscaradmin.Form1
        Dim f = Open()
        CType(f.FlowLayoutPanel1.Controls(1), Button).PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub ListsOneButtonPerSite()
        Dim f = Open()
        Dim bts = f.FlowLayoutPanel1.Controls.Cast(Of Button)()
        Assert.Equal({"起步", "直线行驶", "靠边停车"}, bts.Select(Function(b) b.Text))
        ' Tags hold the site numbers as strings, in the same order as the names.
        Assert.Equal({"1", "2", "3"}, bts.Select(Function(b) b.Tag.ToString()))
        f.Close()
    End Sub

    <Fact>
    Public Sub SiteButtonShowsItsFields()
        Dim f = SecondSite()
        Assert.Equal("2", f.Label15.Text)
        Assert.Equal("直线行驶", f.TextBox2.Text)
        Assert.Equal("zhixian", f.TextBox3.Text)
        Assert.Equal("保持直线", f.TextBox4.Text)
        Assert.Equal("科目三", f.Button9.Text)
        Assert.Equal("按文件播报", f.Button7.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub SaveStoresTheSiteAndShowsTheNext()
        Dim f = SecondSite()
        f.TextBox2.Text = "直线"
        f.TextBox3.Text = "zx"
        ' After one click each, the saved row has b1 2 and sitewavtype 1.
        f.Button9.PerformClick()
        f.Button7.PerformClick()
        f.Button8.PerformClick()
        Dim row = f.runsqltb("select sitename, sitewav, b1, sitewavtype from site where a0188=2").Rows(0)
        Assert.Equal({"直线", "zx", "2", "1"}, row.ItemArray.Select(Function(v) v.ToString()))
        ' Saving moves on, so Label15 and the editor now show site 3.
        Assert.Equal("3", f.Label15.Text)
        Assert.Equal("靠边停车", f.TextBox2.Text)
        Assert.Equal("按文字播报", f.Button7.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub SaveWithEmptyNameChangesNothing()
        Dim f = SecondSite()
        f.TextBox2.Text = ""
        Answer("OK")
        f.Button8.PerformClick()
        Assert.Equal({"项目内容不能为空！"}, Said)
        ' The empty name is refused before anything is written, so the stored name is unchanged.
        Assert.Equal("直线行驶", f.runsql2("select sitename from site where a0188=2"))
        f.Close()
    End Sub
End Class
