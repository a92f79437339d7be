Imports System.Data.SQLite
Imports System.IO
Imports System.Net
Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Button1_Click is the device probe. Almost every other handler calls it first and then reads
''' islink and filestr, so the connection state is always refreshed just before it is used.
''' </summary>
Public Class Form1
    Dim c1 As New Class1
    ''' <summary>
    ''' Button1_Click clears this and then sets it True when a candidate root holds both
    ''' debug\appdata.db and debug\gpsdll.dll.
    ''' </summary>
    Dim islink As Boolean = False
    ''' <summary>
    ''' Root path of the matched device, with a trailing separator expected. Callers append
    ''' "debug\..." to it directly, so it feeds the database, the DLL and the copy targets.
    ''' </summary>
    Dim filestr As String = ""
    ''' <summary>
    ''' Shared by every runsql, runsqltb and runsql2 overload. It is replaced, after the old one is
    ''' closed, each time Button1_Click finds a device, so all queries go to the device last probed.
    ''' </summary>
    Dim conn As SQLiteConnection
    ''' <summary>
    ''' Base for the local working folders linebak, bakapp, update and down.
    ''' </summary>
    Dim apppath As String = Application.StartupPath
    ''' <summary>
    ''' Kept separate from clientfile, so the version-text check and the zip download each have
    ''' their own IsBusy state.
    ''' </summary>
    Dim clientstr As New WebClient
    Dim clientfile As New WebClient
    ''' <summary>
    ''' The getyd result is treated as a "|"-separated list of candidate roots. The loop does not
    ''' stop at the first match, so if several roots qualify, the last one wins and the connection
    ''' is reopened for each. The disconnected display below is only shown when getyd returns an
    ''' empty string.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ndstr As String = c1.getyd()
        ' Reset first, so that callers see False once the device is gone.
        islink = False
        If ndstr <> "" Then
            Dim strarr() As String = ndstr.Split("|")
            Dim i As Int16
            For i = 0 To strarr.Length - 1
                If strarr(i) <> "" Then
                    If System.IO.File.Exists(strarr(i) & "debug\appdata.db") And System.IO.File.Exists(strarr(i) & "debug\gpsdll.dll") Then
                        islink = True
                        filestr = strarr(i)
                        Me.PictureBox1.Image = My.Resources.LAN
                        Try
                            ' GetVersionInfo throws for a missing gpscar.exe and the fallback
                            ' caption is shown instead. Button16_Click_1 later parses this label
                            ' as a Version, so that fallback makes its comparison throw.
                            Me.Label5.Text = FileVersionInfo.GetVersionInfo(strarr(i) & "debug\gpscar.exe").FileVersion
                        Catch ex As Exception
                            Me.Label5.Text = "未检测到"
                        End Try
                        Me.Label2.Text = "连接"
                        ' The four results are concatenated into one identifier string. A method
                        ' that cannot be invoked contributes "", because DynamicCall returns ""
                        ' from its catch.
                        Me.TextBox1.Text = Me.DynamicCall(filestr & "debug\gpsdll.dll", "gpsdll.Class_id", "get_id")
                        Me.TextBox1.Text += DynamicCall(filestr & "debug\gpsdll.dll", "gpsdll.Class_id", "get_sn")
                        Me.TextBox1.Text += DynamicCall(filestr & "debug\gpsdll.dll", "gpsdll.Class_id", "get_sn1")
                        Me.TextBox1.Text += DynamicCall(filestr & "debug\gpsdll.dll", "gpsdll.Class_id", "get_sn2")
                        '打开加密数据库
                        If conn IsNot Nothing Then conn.Close()
                        ' Path.Combine builds root\debug\appdata.db. The password in the
                        ' connection string must match the one the device database was encrypted
                        ' with, or Open fails below.
                        conn = New SQLiteConnection("Data Source=" & Path.Combine(filestr, "debug", "appdata.db") & ";Version=3;Password=<db-password>")
                        Try
                            ' A failed Open only shows a message. conn is left closed, so the
                            ' runsql2 calls below return the exception text, and that text lands
                            ' in Label7.
                            conn.Open()
                        Catch ex As Exception
                            MessageBox.Show("打开失败")
                        End Try
                        ' Label7 shows the ver and datas columns of the ver table, separated by
                        ' two spaces.
                        Label7.Text = runsql2("select ver from ver") & "  "
                        Label7.Text += runsql2("select datas from ver").ToString

                    End If
                End If
            Next
        Else
            Me.PictureBox1.Image = My.Resources.LAN_Unavailable1
            Me.Label5.Text = "0"
            Me.Label2.Text = "断开"
            Me.TextBox1.Text = ""
            Label7.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' The type and method are found by name each call. The method is always invoked with one ""
    ''' argument, so it must take exactly one parameter. A missing method (GetMethod returns
    ''' Nothing) or a wrong parameter count throws inside the Try and yields "". Failures in
    ''' LoadFrom or CreateInstance are not caught.
    ''' </summary>
    Public Function DynamicCall(ByVal DLLName As String, ByVal SpaceClass As Object, ByVal FunctionName As String) As Object

        Dim dllAssembly As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(DLLName)

        ' SpaceClass is an Object and is converted to the String expected by GetType through late
        ' binding.
        Dim dllType As Type = dllAssembly.GetType(SpaceClass)
        Dim obj As Object = Activator.CreateInstance(dllType)

        Dim dllMethod As System.Reflection.MethodInfo = dllType.GetMethod(FunctionName)
        Try
            Return dllMethod.Invoke(obj, New Object() {""})
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Function sqlcmd(ByVal str As String, ByVal pars() As Object) As SQLiteCommand
        Dim cmd As New SQLiteCommand(str, conn)
        Dim i As Integer
        For i = 0 To pars.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, pars(i))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Returns the affected-row count as an Integer, or the exception message as a String. Callers
    ''' test success with = "1", which holds only when exactly one row changed, since message text
    ''' never equals "1".
    ''' </summary>
    Public Function runsql(ByVal str As String) As Object
        Dim cmd As New SQLiteCommand(str, conn)
        Try
            runsql = cmd.ExecuteNonQuery
        Catch ex As Exception
            runsql = ex.Message
        End Try
    End Function
    ''' <summary>
    ''' A call with no extra arguments binds to the overload above, so this one always has a
    ''' parameter array, possibly empty.
    ''' </summary>
    Public Function runsql(ByVal str As String, ByVal ParamArray pars() As Object) As Object
        Dim cmd As SQLiteCommand = sqlcmd(str, pars)
        Try
            runsql = cmd.ExecuteNonQuery
        Catch ex As Exception
            runsql = ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Returns the first result table, or Nothing on any failure. "People" only names the table
    ''' inside the DataSet.
    ''' </summary>
    Public Function runsqltb(ByVal str As String) As DataTable
        Dim adp As New SQLiteDataAdapter(str, conn)
        Dim ds As New DataSet

        Try
            adp.Fill(ds, "People")
            ' Fill adds one table to the fresh DataSet, so index 0 is that result.
            runsqltb = ds.Tables(0)
        Catch ex As Exception
            runsqltb = Nothing
        End Try
    End Function
    Public Function runsqltb(ByVal str As String, ByVal ParamArray pars() As Object) As DataTable
        Dim adp As New SQLiteDataAdapter(sqlcmd(str, pars))
        Dim ds As New DataSet

        Try
            adp.Fill(ds, "People")
            runsqltb = ds.Tables(0)
        Catch ex As Exception
            runsqltb = Nothing
        End Try
    End Function

    ''' <summary>
    ''' ExecuteScalar gives the first column of the first row. It is Nothing when there are no rows,
    ''' DBNull when the value is NULL, and on error the message string replaces it.
    ''' </summary>
    Public Function runsql2(ByVal str As String) As Object
        Dim cmd As New SQLiteCommand(str, conn)
        Try
            runsql2 = cmd.ExecuteScalar
        Catch ex As Exception
            runsql2 = ex.Message
        End Try
    End Function
    Public Function runsql2(ByVal str As String, ByVal ParamArray pars() As Object) As Object
        Dim cmd As SQLiteCommand = sqlcmd(str, pars)
        Try
            runsql2 = cmd.ExecuteScalar
        Catch ex As Exception
            runsql2 = ex.Message
        End Try
    End Function
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' A Mono.Runtime type exists only under Mono, so this test separates Mono from the .NET
        ' Framework.
        If System.Type.GetType("Mono.Runtime") Is Nothing Then
            ' On the .NET Framework, Process.Start with a URL opens it through the shell's default
            ' handler.
            Process.Start("http://www.veltetro.example")
        Else
            'Mono 找到 xdg-open 却不启动它，网址只能直接交给 xdg-open
            Process.Start("xdg-open", "http://www.veltetro.example")
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Disabling cross-thread checks lets deletesb and hfline, which run inside
        ' BackgroundWorker1.DoWork, set controls and progress bars directly.
        CheckForIllegalCrossThreadCalls = False
        ' Each removal shifts the later pages down, so removing index 1 seven times leaves only
        ' page 0. The designer must therefore hold at least eight pages, or RemoveAt throws.
        TabControl1.TabPages.RemoveAt(1)
        TabControl1.TabPages.RemoveAt(1)
        TabControl1.TabPages.RemoveAt(1)
        TabControl1.TabPages.RemoveAt(1)
        TabControl1.TabPages.RemoveAt(1)
        TabControl1.TabPages.RemoveAt(1)
        TabControl1.TabPages.RemoveAt(1)
        ' Runs the device probe once at startup so the status area is filled.
        Button1_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Same pattern as the other section buttons: re-probe, then rebuild the tabs as the home page
    ''' plus one section page, and only if a device is present.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Button1_Click(sender, e)
        If islink Then
            TabControl1.Focus()
            TabControl1.TabPages.Clear()
            TabControl1.TabPages.Add(TabPage1)
            TabControl1.TabPages.Add(TabPage2)
            TabControl1.SelectedTab = TabPage2
            ' Fills both lists: lines stored on the device (ListView1) and backup files on the PC
            ' (ListView2).
            showline()
            shoupcline()
        Else
            MessageBox.Show("没有设备连接！")
        End If


    End Sub
    '显示本地路线
    Public Sub shoupcline()
        ' Shows only file names, taking the last segment after either "\" or "/" so both path
        ' styles work. The linebak folder must already exist, because GetFiles throws otherwise.
        ListView2.Items.Clear()
        Dim strarr() As String = Directory.GetFiles(apppath & "\linebak\")
        Dim i As Int16
        For i = 0 To strarr.Length - 1
            ListView2.Items.Add(strarr(i).Split("\"c, "/"c)(strarr(i).Split("\"c, "/"c).Length - 1))
        Next
    End Sub
    '显示机器路线
    Public Sub showline()
        ' Each row of the line table becomes a checked item. Name holds column 0, which
        ' Button2_Click and deletesb use as the line id a01, and Text holds column 1, the line
        ' name. Because items start checked, a backup or delete acts on every line unless some are
        ' unchecked first.
        ListView1.Items.Clear()
        Dim tb As DataTable = runsqltb("select * from line")
        If tb.Rows.Count > 0 Then
            Dim i As Int16
            For i = 0 To tb.Rows.Count - 1
                Dim lvitem As New ListViewItem
                lvitem.Checked = True
                lvitem.Text = tb.Rows(i)(1)
                lvitem.Selected = True
                lvitem.Name = tb.Rows(i)(0)
                lvitem.Tag = tb.Rows(i)(2)
                ListView1.Items.Add(lvitem)

            Next
        End If
    End Sub


    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Button1_Click(sender, e)
        If islink Then
            TabControl1.Focus()
            TabControl1.TabPages.Clear()
            TabControl1.TabPages.Add(TabPage1)
            TabControl1.TabPages.Add(TabPage3)
            TabControl1.SelectedTab = TabPage3

        Else
            MessageBox.Show("没有设备连接！")
        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        TabControl1.Focus()
        TabControl1.TabPages.Clear()
        TabControl1.TabPages.Add(TabPage1)
        TabControl1.SelectedTab = TabPage1
    End Sub

    ''' <summary>
    ''' Backs up every checked line into its own file. This runs synchronously on the UI thread,
    ''' unlike restore and delete.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '路线备份
        Dim i As Int16
        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).Checked = True Then
                ' Column order is the backup file format that rline reads by position: 0 a01, 1
                ' linename, 2 mood, 3 sitename, 4 sitewav, 5 gps1, 6 gps2, 7 mx_mood, 8 type, 9
                ' l_index, 10 site.a0188, 11 gps3, 12 stgps, 13 endgps, 14–18 bz1–bz5, and 19
                ' line_mx.a0188. The inner join to site drops any line_mx row whose site is
                ' absent.
                Dim mxstr As String = "SELECT   line.a01, line.linename, line.mood, site.sitename, site.sitewav, line_mx.gps1, line_mx.gps2, "
                mxstr += "  line_mx.mood AS mx_mood, line_mx.type,line_mx.l_index,site.a0188,line_mx.gps3,line_mx.stgps,line_mx.endgps,line_mx.bz1,line_mx.bz2,line_mx.bz3,line_mx.bz4,line_mx.bz5,line_mx.a0188"
                mxstr += " FROM      line_mx INNER JOIN"
                mxstr += "  line ON line_mx.a01 = line.a01 INNER JOIN"
                mxstr += "    site ON line_mx.a0188 = site.a0188 "
                mxstr += "where line.a01=@p0 order by line_mx.l_index"

                ' The id goes to linebak as Int16, so CShort throws for ids above 32767. The query
                ' parameter uses CLng.
                linebak(CShort(ListView1.Items(i).Name), ListView1.Items(i).Text, runsqltb(mxstr, CLng(ListView1.Items(i).Name)))
            End If

        Next
        shoupcline()
        MessageBox.Show("完成")
    End Sub

    ''' <summary>
    ''' Writes one text line per row: every column trimmed and followed by a comma, then CRLF. A
    ''' table with no rows creates no file. Fields are not quoted, so rline's positional split
    ''' assumes no value contains a comma.
    ''' </summary>
    Sub linebak(ByVal line As Int16, ByVal linename As String, ByVal tb As DataTable)
        ' The file name pattern is id_linename_timestamp.line, with the timestamp down to seconds.
        ' hfline takes the part after the first "_" as the line name, so a name containing "_" is
        ' cut there.
        Dim file As String = apppath & "\linebak\" & line & "_" & linename & "_" & Now.ToString("yy年MM月dd日HH时mm分ss") & ".line"
        Dim rwstr As String = ""
        Dim i As Int16
        For i = 0 To tb.Rows.Count - 1
            rwstr = ""
            Dim ii As Int16
            For ii = 0 To tb.Columns.Count - 1
                rwstr += Trim(tb.Rows(i)(ii).ToString) & ","
            Next
            ' Append mode means each row opens the file and adds to it. DBNull values become ""
            ' through ToString.
            My.Computer.FileSystem.WriteAllText(file, rwstr & vbCrLf, True)
        Next

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Deletes the selected backup files permanently. A failure on one file is swallowed and the
    ''' loop goes on; the list is then refreshed.
    ''' </summary>
    Private Sub 删除所选ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除所选ToolStripMenuItem.Click
        If ListView2.SelectedItems.Count > 0 Then
            Dim i As Int16
            For i = 0 To ListView2.SelectedItems.Count - 1
                Dim filename As String = apppath & "\linebak\" & ListView2.SelectedItems(i).Text
                Try
                    My.Computer.FileSystem.DeleteFile(filename, UIOption.OnlyErrorDialogs, RecycleOption.DeletePermanently, UICancelOption.ThrowException)
                Catch ex As Exception
                End Try
            Next
            shoupcline()

        End If
    End Sub

    ''' <summary>
    ''' Only the top level of linebak is removed. UICancelOption.DoNothing means a cancelled dialog
    ''' is ignored.
    ''' </summary>
    Private Sub 删除全部ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除全部ToolStripMenuItem.Click
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(apppath & "\linebak\", FileIO.SearchOption.SearchTopLevelOnly, "*.*")
            My.Computer.FileSystem.DeleteFile(foundFile, UIOption.OnlyErrorDialogs, RecycleOption.DeletePermanently, UICancelOption.DoNothing)
        Next
        shoupcline()

    End Sub

    ''' <summary>
    ''' Argument 1 selects restore in BackgroundWorker1_DoWork. The IsBusy test keeps RunWorkerAsync
    ''' from being called while a run is active, which would throw.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '恢复 后台运行
        If ListView2.SelectedItems.Count > 0 And Not BackgroundWorker1.IsBusy Then
            BackgroundWorker1.RunWorkerAsync(1)

        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. The progress maximum is count − 1, so with one selected file both
    ''' the maximum and the value are 0.
    ''' </summary>
    Sub hfline()
        ToolStripProgressBar1.Maximum = ListView2.SelectedItems.Count - 1
        Dim lin As String
        Dim i As Int16
        For i = 0 To ListView2.SelectedItems.Count - 1

            ToolStripProgressBar1.Value = i
            Dim fil As String = apppath & "\linebak\" & ListView2.SelectedItems(i).Text
            ' Field 1 of the file name is the line name written by linebak. For example,
            ' "5_North_…" gives "North".
            lin = ListView2.SelectedItems(i).Text.Split("_")(1)
            ' When no such line exists, ExecuteScalar returns Nothing. In VB's late-bound
            ' comparison, Nothing = "" is True, so only missing lines are restored and existing
            ' names are reported instead.
            If runsql2("select linename from line where linename=@p0", Trim(lin)) = "" Then
                ToolStripStatusLabel1.Text = "恢复" & lin
                rline(fil)
            Else
                MessageBox.Show("路线" & lin & "已存在")
            End If
        Next
        ' Backup files turn NULLs into empty strings, so after restoring, empty bz2, bz4 and bz5
        ' are given defaults. These updates touch every line_mx row with empty values, not only
        ' the restored ones.
        runsql("update line_mx set bz2='0' where bz2=''")
        runsql("update line_mx set bz4='1' where bz4=''")
        runsql("update line_mx set bz5='0' where bz5=''")
    End Sub

    ''' <summary>
    ''' Re-creates one line from a backup file under a fresh id. The header row is inserted once,
    ''' and then every row becomes a line_mx detail.
    ''' </summary>
    Sub rline(ByVal fil As String)
        Dim rstr As String = My.Computer.FileSystem.ReadAllText(fil)
        ' Splitting on CR alone leaves the LF at the start of each later piece, which ends up in
        ' unused field 0. For "r1,\r\nr2,\r\n" the pieces are "r1,", "\nr2," and "\n", and the
        ' loop to Length − 2 handles only the first two.
        Dim strline() As String = rstr.Split(vbCr)
        Dim newline As Boolean = False
        Dim newid As Int32
        Dim onestr() As String
        Dim i As Int16
        For i = 0 To strline.Length - 2
            onestr = strline(i).Split(",")
            '新加线 

            If newline = False Then
                ' max(a01) is DBNull on an empty table, so numbering starts at 1; otherwise the
                ' new id is max + 1.
                If IsDBNull(runsql2("select max(a01) from line")) Then
                    newid = 1
                Else
                    newid = runsql2("select max(a01) from line")
                    newid += 1
                End If
                ' The new line takes its name from field 1 and a fixed mood of 2. If the insert
                ' fails, newline stays False, so the next row computes a new id and tries again.
                If runsql("insert into line(a01,linename,mood)values(@p0,@p1,2)", Trim(newid), Trim(onestr(1))) <> "1" Then

                    MessageBox.Show("路线新加失败，请重新添加", "", MessageBoxButtons.OK)

                Else
                    newline = True
                    ' Clears any detail rows already stored under the new id, so the inserts below
                    ' start empty.
                    runsql("delete from line_mx where a01=@p0", newid.ToString)
                End If
            End If
            ' Mapping: site id from field 19, gps1/gps2 from 5/6, l_index from 9,
            ' gps3/stgps/endgps from 11–13, and bz1–bz5 from 14–18. mood and type are fixed
            ' values. Site rows are not written, so the restored details refer to site ids as they
            ' were in the source database.
            If runsql("insert into line_mx(a01,a0188,gps1,gps2,mood,type,l_index,gps3,stgps,endgps,bz1,bz2,bz3,bz4,bz5)values(@p0,@p1,@p2,@p3,1,'正常',@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12) ", _
                      Trim(newid), Trim(onestr(19)), Trim(onestr(5)), Trim(onestr(6)), onestr(9), Trim(onestr(11)), Trim(onestr(12)), Trim(onestr(13)), _
                      onestr(14), Trim(onestr(15)), Trim(onestr(16)), Trim(onestr(17)), Trim(onestr(18))) <> "1" Then
                MessageBox.Show("失败" & strline(i))
            Else

            End If
        Next
    End Sub

    ''' <summary>
    ''' The default button is No. Only an explicit Yes starts the delete worker, with argument 0.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If MessageBox.Show("确认要删除设备中的路线吗，请确认已备份，删除不可恢复！", "确认已备分！！！", _
    MessageBoxButtons.YesNo, MessageBoxIcon.Information, _
    MessageBoxDefaultButton.Button2) <> System.Windows.Forms.DialogResult.Yes Then
            ' 返回的信息
        ElseIf Not BackgroundWorker1.IsBusy Then
            BackgroundWorker1.RunWorkerAsync(0)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and asks separately for each checked line. The progress value is
    ''' only advanced for checked items.
    ''' </summary>
    Sub deletesb()
        ToolStripProgressBar1.Maximum = ListView1.Items.Count - 1

        Dim ci As Int16
        Dim str As String = ""
        For ci = 0 To ListView1.Items.Count - 1
            If ListView1.Items(ci).Checked = True Then
                ToolStripProgressBar1.Value = ci
                If MessageBox.Show("确实要删除！" & ListView1.Items(ci).Text, "注意", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Information, _
                    MessageBoxDefaultButton.Button2) <> System.Windows.Forms.DialogResult.Yes Then
                    ' 返回的信息
                Else
                    str = "delete from line where a01=@p0"

                    ' The line row is deleted first. Its line_mx rows are deleted only when
                    ' exactly one line row was removed.
                    Dim rst As String = runsql(str, Trim(ListView1.Items(ci).Name))
                    If rst = "1" Then
                        str = "delete from line_mx where a01=@p0"
                        runsql(str, Trim(ListView1.Items(ci).Name))
                        ToolStripStatusLabel1.Text = ListView1.Items(ci).Text & "被删除!"
                    Else
                        MessageBox.Show("失败")
                    End If

                End If
            End If
        Next
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The argument chooses the job, and e.Result carries the same number to
        ' RunWorkerCompleted.
        If e.Argument = 0 Then
            deletesb()
            e.Result = 0
        ElseIf e.Argument = 1 Then
            hfline()
            e.Result = 1
        End If

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' RunWorkerCompleted runs on the UI thread. Both jobs change the line table, so ListView1
        ' is reloaded in either case.
        Select Case e.Result
            Case 0
                showline()
                Me.ToolStripStatusLabel1.Text = "删除完成"
            Case 1
                showline()
                Me.ToolStripStatusLabel1.Text = "恢复完成"
        End Select
    End Sub
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Button1_Click(sender, e)
        If islink Then
            TabControl1.Focus()
            TabControl1.TabPages.Clear()
            TabControl1.TabPages.Add(TabPage1)
            TabControl1.TabPages.Add(TabPage4)
            TabControl1.SelectedTab = TabPage4
            ' Builds one button per site in FlowLayoutPanel1.
            fill_addsite(0)
        Else
            MessageBox.Show("没有设备连接！")
        End If

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' The caption itself is the state. Button8_Click maps it to b1 (2 or 3) and show_site sets
        ' it from b1.
        If Button9.Text = "科目三" Then
            Button9.Text = "科目二"
        Else
            Button9.Text = "科目三"

        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' As with Button9, this caption is read by Button8_Click to choose sitewavtype 1 or 0.
        If Button7.Text = "按文件播报" Then
            Button7.Text = "按文字播报"
        Else
            Button7.Text = "按文件播报"
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        fill_addsite(0)


    End Sub


    ''' <summary>
    ''' Only type 0 loads data. Any other type leaves an empty table, so it reports that there are
    ''' no sites and returns 0. The return value is 1 when the buttons were built.
    ''' </summary>
    Function fill_addsite(ByVal type As Int16) As Int16
        Dim tb As New DataTable
        If type = 0 Then tb = runsqltb("select sitename as 名称,a0188 from site order by a0188")
        If tb.Rows.Count < 1 Then
            MessageBox.Show("无站点！请添加！", "", MessageBoxButtons.OK)
            Return 0
        End If
        Dim ii As Int16
        Dim btarr As New List(Of Button)

        For ii = 0 To tb.Rows.Count - 1
            Dim bt As New Button
            bt.FlatStyle = FlatStyle.Flat
            bt.Text = Trim(tb.Rows(ii)(0))
            ' The Tag holds the site id, which site_click copies into Label15.
            bt.Tag = Trim(tb.Rows(ii)(1))
            If type = 0 Then
                bt.Width = 80
                bt.Height = 30
                AddHandler bt.Click, AddressOf site_click

            End If
            btarr.Add(bt)
        Next
        If type = 0 Then
            FlowLayoutPanel1.Controls.Clear()
            putbuton(FlowLayoutPanel1, btarr, 80, 30, 3, 5)
        End If
        Return 1

    End Function


    ''' <summary>
    ''' Places buttons in rows by hand. tt is the number of buttons per row: the panel width divided
    ''' by (bt_w + 2·jx_w), rounded by CInt. For a width of 500 with 80/3 that is 500/86 ≈ 5.8, so 6
    ''' per row.
    ''' </summary>
    Sub putbuton(ByVal panl As Panel, ByVal buton As List(Of Button), ByVal bt_w As Int16, ByVal bt_h As Int16, ByVal jx_w As Int16, ByVal jx_h As Int16)

        Dim i As Int16
        Dim jx_t As Int16 = 0
        Dim nx As Int16 = 0
        Dim sl As Int16 = 0
        ' bt_w is only used here. Positions come from each button's own Width and Height.
        Dim tt As Int16 = CInt(panl.Width / (bt_w + jx_w * 2))

        For i = 0 To buton.Count - 1

            panl.Controls.Add(buton(i))
            ' nx = 0 only for the first button, which stays at Left 0 and the default Top 0.
            If nx > 0 Then
                ' When the row already holds tt buttons, this one starts a new row. Top grows by
                ' height + jx_h, for example 30 + 5 = 35, and sl restarts at 1.
                If sl = tt Then
                    jx_t = jx_t + buton(i).Height + jx_h
                    buton(i).Top = jx_t
                    sl = 1
                    buton(i).Left = 0
                    nx = buton(i).Width + jx_w
                Else
                    buton(i).Top = jx_t
                    buton(i).Left = nx
                    ' Next left edge = this button's width + jx_w. For 80 and 3 that is 0, 83, 166
                    ' and so on.
                    nx = nx + buton(i).Width + jx_w
                    sl += 1
                End If
            Else
                buton(i).Left = nx
                nx = nx + buton(i).Width + jx_w
                sl += 1
            End If
        Next
    End Sub
    Sub site_click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Label15 holds the current site id. Button8_Click reads it as the key for the update.
        Me.Label15.Text = CType(sender, Button).Tag
        show_site(Label15.Text)

    End Sub
    Sub show_site(ByVal a0188 As String)

        ' Loads one site by id. When nothing is found, only the text boxes are cleared and Label15
        ' keeps its value.
        Dim tb As DataTable = runsqltb("SELECT  a0188,sitename,sitewav,b1,sitebz,sitewavtype from site WHERE  a0188=@p0 ", a0188)

        If tb.Rows.Count < 1 Then
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""

            Exit Sub
        End If
        Label15.Text = Trim(tb.Rows(0)("a0188"))
        TextBox3.Text = Trim(tb.Rows(0)("sitewav"))
        TextBox2.Text = Trim(tb.Rows(0)("sitename"))
        If IsDBNull(tb.Rows(0)("b1")) Then
            ' A NULL or any value other than "2" in b1 shows the second caption.
            Button9.Text = "科目三"
        Else
            If Trim(tb.Rows(0)("b1")) = "2" Then
                Button9.Text = "科目二"
            Else
                Button9.Text = "科目三"
            End If
        End If
        If IsDBNull(tb.Rows(0)("sitewavtype")) Then
            Button7.Text = "按文件播报"
        Else
            If Trim(tb.Rows(0)("sitewavtype")) = "1" Then
                Button7.Text = "按文字播报"
            Else
                Button7.Text = "按文件播报"
            End If
        End If

        If IsDBNull(tb.Rows(0)("sitebz")) Then
            TextBox4.Text = ""
        Else
            TextBox4.Text = Trim(tb.Rows(0)("sitebz"))
        End If

        ' Resets the caption after an earlier success or failure caption.
        Button8.Text = "保存"
    End Sub


    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Both the name and the sound fields are required. The note field may be empty.
        If TextBox2.Text = "" Or TextBox3.Text = "" Then
            MessageBox.Show("项目内容不能为空！", "", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' Label15 must hold a numeric site id set by site_click or show_site. CShort throws
        ' otherwise.
        Dim zj_a0188 As Int16 = CShort(Me.Label15.Text)

        Dim k2k3 As String = ""
        If Button9.Text = "科目二" Then
            ' The Integer is stored into a String, giving "2" or "3". Any other caption leaves "".
            k2k3 = 2
        ElseIf Button9.Text = "科目三" Then
            k2k3 = 3
        End If
        Dim sitewavtype As Byte
        If Button7.Text = "按文字播报" Then
            sitewavtype = 1
        Else
            sitewavtype = 0
        End If
        Dim str As String = "update site set sitename=@p0,sitewav=@p1,b1=@p2,sitebz=@p3,sitewavtype=@p4 where a0188=@p5"

        Dim rst As String = runsql(str, Trim(Me.TextBox2.Text), Trim(Me.TextBox3.Text), Trim(k2k3), Trim(TextBox4.Text), Trim(sitewavtype), Trim(zj_a0188))
        If rst = "1" Then
            Button8.Text = "成功"
            Threading.Thread.Sleep(500)
            Me.TextBox2.Text = ""
            Me.TextBox3.Text = ""
            Me.TextBox4.Text = ""
            ' Moves to the next id, so saving walks forward through the sites. After saving site 4
            ' it loads site 5; if there is no site 5, the boxes are cleared and Label15 stays at
            ' 4.
            show_site(CInt(Me.Label15.Text) + 1)

        Else
            Button8.Text = "失败"
        End If


    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        '复制机器
        Button1_Click(sender, e)
        If islink Then
            TabControl1.Focus()
            TabControl1.TabPages.Clear()
            TabControl1.TabPages.Add(TabPage1)
            TabControl1.TabPages.Add(TabPage5)
            TabControl1.SelectedTab = TabPage5

        Else
            MessageBox.Show("没有设备连接！")
        End If

    End Sub

    ''' <summary>
    ''' Copy wizard. It probes, confirms this is the source device, saves its appdata.db to bakapp,
    ''' asks for the target to be plugged in, re-probes, and hands over to copysb.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Button1_Click(sender, e)
        If islink Then

            If MessageBox.Show("重要提示，此台机器是需要复制的原机器么（母机器，即设置好的机器）！请仔细核对！！", "请确认", _
     MessageBoxButtons.YesNo, MessageBoxIcon.Information, _
     MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then

                ' filestr comes from the probe just made, so this is the currently attached
                ' device's database.
                If System.IO.File.Exists(filestr & "debug\appdata.db") Then
                    Dim OneFileinfo As New IO.FileInfo(filestr & "debug\appdata.db")
                    Try
                        ' The bakapp folder must exist. A missing folder makes CopyTo throw, and
                        ' the catch below reports it.
                        OneFileinfo.CopyTo(apppath & "\bakapp\appdata.db", True)

                        If MessageBox.Show("重要提示，请断开原机器，插入新机器后点是！", "请确认", _
                   MessageBoxButtons.YesNo, MessageBoxIcon.Information, _
                   MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                            ' Re-probes so that filestr points at the newly attached device before
                            ' copying.
                            Button1_Click(sender, e)
                            If islink Then
                                copysb(sender, e)
                            Else
                                If MessageBox.Show("请连接新机器，如果没准备好请点取消！", "请连接", _
       MessageBoxButtons.OKCancel, MessageBoxIcon.Information, _
       MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.OK Then
                                    copysb(sender, e)
                                Else
                                    Exit Sub
                                End If

                            End If
                        End If
                    Catch ex As Exception
                        MessageBox.Show("失败！" & ex.Message)

                    End Try
                Else
                    MessageBox.Show("未发现在数据库文件!")
                End If
            Else
                If MessageBox.Show("请连接需要原机器(母机器)，如果准备请点取消！", "请连接", _
             MessageBoxButtons.OKCancel, MessageBoxIcon.Information, _
             MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.OK Then
                    ' Recursing re-probes and asks again, until the user confirms a source device
                    ' or cancels.
                    Button10_Click(sender, e)
                Else
                    Exit Sub
                End If

            End If
        Else
            MessageBox.Show("未发现机器，请检查连接后再点向导！")
        End If
    End Sub
    ''' <summary>
    ''' Overwrites the attached device's appdata.db with the PC copy in bakapp. After each success
    ''' it can repeat for another device, re-probing each time so filestr follows the device swap.
    ''' </summary>
    Sub copysb(ByVal sender As Object, ByVal e As System.EventArgs)
        '将在指定的目录中 个电脑复制到机器上
        Button1_Click(sender, e)
        If islink Then
            ' Disabled during the copy. Each nested call re-enables both buttons when it returns.
            Button10.Enabled = False
            Button11.Enabled = False
            If System.IO.File.Exists(apppath & "\bakapp\appdata.db") Then
                Dim OneFileinfo As New IO.FileInfo(apppath & "\bakapp\appdata.db")

                Try
                    OneFileinfo.CopyTo(filestr & "debug\appdata.db", True)
                    If MessageBox.Show("成功，请断开连接，如果还有新机器要复制，请连接好后点是，否则点否！", "断开", _
   MessageBoxButtons.YesNo, MessageBoxIcon.Information, _
   MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                        copysb(sender, e)

                    End If
                Catch ex As Exception
                    MessageBox.Show("失败！" & ex.Message)

                End Try
            Else
                MessageBox.Show("电脑上未发现在数据库文件!")
            End If
        Else
            MessageBox.Show("未发现机器，请检查连接！")
        End If
        Button10.Enabled = True
        Button11.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies whatever database was last saved to bakapp, either by Button10_Click or
    ''' Button14_Click, without taking a new copy from a source device.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        '电脑上文件数据到机器
        Button1_Click(sender, e)
        If islink Then
            If MessageBox.Show("此操作将电脑上的数据库复制到机器,机器上的数据将覆盖!，请慎重！", "请检查", _
     MessageBoxButtons.OKCancel, MessageBoxIcon.Information, _
    MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.OK Then
                copysb(sender, e)

            Else
                Exit Sub

            End If
        Else
            MessageBox.Show("未发现机器，请检查连接！")

        End If
    End Sub


    ''' <summary>
    ''' Applies the selected update file against the device database. The file is read with the
    ''' system default encoding.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        '数据库更新
        If ListBox1.SelectedItems.Count < 1 Then
            MessageBox.Show("未选中！")
        Else
            Try
                ' Each line is run as its own statement, so every statement must fit on one line.
                runsqlstr(File.ReadAllLines(apppath & "\update\" & ListBox1.SelectedItem & ".ud", System.Text.Encoding.Default))
                Label17.Text = "升级完成，退出软件重新进入。"
            Catch ex As Exception

                Label17.Text = ex.Message
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Empty lines are skipped. runsql already catches SQL errors, so a failing statement adds its
    ''' message to ListBox2 and the later lines still run.
    ''' </summary>
    Sub runsqlstr(ByVal str() As String)
        Try
            Dim i As Int32
            For i = 0 To str.Length - 1
                If str(i) <> "" Then
                    ListBox2.Items.Add(runsql(Trim(str(i))))
                End If
            Next
        Catch ex As Exception
            ListBox2.Items.Add(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists update files by base name. A file is listed only when its second dot-separated segment
    ''' is "ud". For example, "a.ud" is shown as "a", while "a.b.ud" or a name with no dot is
    ''' skipped. Button5_Click rebuilds the path as name + ".ud".
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If Not System.IO.Directory.Exists(apppath & "\update\") Then
            System.IO.Directory.CreateDirectory(apppath & "\update")
        End If
        Dim strarr() As String = Directory.GetFiles(apppath & "\update\")
        Try
            ListBox1.Items.Clear()
            Dim i As Int16
            Dim name() As String
            For i = 0 To strarr.Length - 1
                name = strarr(i).Split("\"c, "/"c)
                If name(name.Length - 1).Split(".").ElementAtOrDefault(1) = "ud" Then
                    ListBox1.Items.Add(name(name.Length - 1).Split(".")(0))
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.Filter = "数据库升级文件|*.ud"
        OpenFileDialog1.ShowDialog()
        If System.IO.File.Exists(OpenFileDialog1.FileName) Then
            Dim OneFileinfo As New IO.FileInfo(OpenFileDialog1.FileName)
            Try
                ' The copy is named after the current hour plus a fixed suffix and overwrite is
                ' True, so two imports within the same hour replace each other.
                OneFileinfo.CopyTo(apppath & "\update\" & Now.ToString("yyMMddHH") & "导入.ud", True)
                Button13_Click(sender, e)
            Catch ex As Exception
                MessageBox.Show("失败！" & ex.Message)

            End Try
        Else
            MessageBox.Show("文件不存在或未选中")
        End If

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Button1_Click(sender, e)
        If islink Then
            If MessageBox.Show("将机器里的数据复制到电脑上！！", "请确认", _
                   MessageBoxButtons.YesNo, MessageBoxIcon.Information, _
                   MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                If System.IO.File.Exists(filestr & "debug\appdata.db") Then
                    Dim OneFileinfo As New IO.FileInfo(filestr & "debug\appdata.db")
                    Try
                        ' Stores the device database in bakapp, where Button11_Click and copysb
                        ' pick it up.
                        OneFileinfo.CopyTo(apppath & "\bakapp\appdata.db", True)
                        MessageBox.Show("完成！")
                    Catch ex As Exception
                        MessageBox.Show("失败！" & ex.Message)

                    End Try
                Else
                    MessageBox.Show("未发现在数据库文件!")
                End If

            End If
        Else
            MessageBox.Show("未发现机器，请检查连接后再点向导！")
        End If
    End Sub

    Private Sub 删除所选ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除所选ToolStripMenuItem1.Click
        If ListBox1.SelectedItems.Count > 0 Then
            Dim i As Int16
            For i = 0 To ListBox1.SelectedItems.Count - 1
                ' The ".ud" extension is added back to match the base names listed by
                ' Button13_Click.
                Dim filename As String = apppath & "\update\" & ListBox1.SelectedItems(i) & ".ud"
                Try
                    My.Computer.FileSystem.DeleteFile(filename, UIOption.OnlyErrorDialogs, RecycleOption.DeletePermanently, UICancelOption.ThrowException)
                Catch ex As Exception
                    MessageBox.Show("失败" & ex.Message)
                End Try
            Next
            Button13_Click(sender, e)
        End If


    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' The FTP host comes from the GPSCARADMIN_FTP environment variable, with a built-in
        ' default. Type 0 makes downfile return 0, and the list is refreshed afterwards.
        downfile("ftp://" & If(Environment.GetEnvironmentVariable("GPSCARADMIN_FTP"), "203.0.113.10") & "/wwwroot/zennedex/sd/data/", apppath & "\update\", 0)
        Button13_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Lists the remote directory in detail form, then downloads each entry into bstr. For type 0
    ''' it returns 0; otherwise it returns the name of the last file downloaded.
    ''' </summary>
    Function downfile(ByVal sstr As String, ByVal bstr As String, ByVal type As Int16) As Object
        Dim file_result As String = ""
        Dim ftpReq As FtpWebRequest = CType(WebRequest.Create(sstr), FtpWebRequest)
        ftpReq.Method = WebRequestMethods.Ftp.ListDirectoryDetails
        ftpReq.Credentials = New Net.NetworkCredential("<ftp-user>", "<ftp-password>")
        Dim ftpResp As FtpWebResponse = CType(ftpReq.GetResponse, FtpWebResponse)
        Dim resp_Stream As IO.Stream = ftpResp.GetResponseStream
        Dim resp_reader As New IO.StreamReader(resp_Stream, System.Text.Encoding.Default)
        ' CRs are removed and the text is split on LF, giving one element per listing line. A
        ' trailing newline leaves an empty last element.
        Dim file_array() As String = resp_reader.ReadToEnd.Replace(vbCr, "").Split(CChar(vbLf))
        ftpResp.Close()
        Dim i As Integer
        ' Elements 0 and 1 and the last element are skipped.
        For i = 2 To file_array.Length - 2
            ' The file name is the last space-separated token of the line, so a name containing
            ' spaces is reduced to its final word.
            Dim file_arr() As String = file_array(i).Split(" ")
            Try
                Dim uri As New Uri(sstr & file_arr(file_arr.Length - 1))
                ' The progress UI is shown only outside Mono. The connection timeout is 100 ms,
                ' and existing files are overwritten. A failed file only shows its error, and the
                ' loop continues.
                My.Computer.Network.DownloadFile(uri, bstr & file_arr(file_arr.Length - 1), _
              "<ftp-user>", _
              "<ftp-password>", _
                System.Type.GetType("Mono.Runtime") Is Nothing, _
                100, _
                   True)
                file_result = file_arr(file_arr.Length - 1)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Next
        If type = 0 Then
            Return 0
        Else
            Return file_result
        End If

    End Function

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub 删除所选ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除所选ToolStripMenuItem2.Click
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        TabControl1.Focus()
        TabControl1.TabPages.Clear()
        TabControl1.TabPages.Add(TabPage1)
        TabControl1.TabPages.Add(TabPage6)
        TabControl1.SelectedTab = TabPage6
        ' Label20 shows this program's assembly version, which Button18_Click compares against the
        ' remote version.
        Label20.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Button18.Text = "正在检查"
        Dim urlstr As String = "http://www.evterix.example/kbsupdate/kbsadmin/var.txt"
        If clientstr.IsBusy Then
            clientstr.CancelAsync()
            Exit Sub
        End If
        Try
            Dim newvar As String = clientstr.DownloadString(New Uri(urlstr))
            ' Both sides are parsed as System.Version, so the comparison is numeric per component.
            ' Text that is not a version throws and is shown by the catch.
            If New Version(newvar) > New Version(Label20.Text) Then
                MessageBox.Show("有更新")
                ' Starts the updater without waiting, then closes this form.
                Shell(apppath & "\gpscaradminup.exe", AppWinStyle.MinimizedFocus, False)

                Me.Close()
            Else
                Button18.Text = "已是最新版本！"
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Sub updatesys()
        Process.Start("evterixupdate.exe")
        Me.Close()
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button1_Click(sender, e)
        If islink Then
            If TextBox5.Text <> "" Then
                Dim id As String = Me.DynamicCall(filestr & "debug\gpsdll.dll", "gpsdll.Class_id", "get_sn")
                Try
                    conn.ChangePassword("<db-key-prefix>" + id)
                    MessageBox.Show("成功！")
                    conn.Close()
                Catch ex As Exception
                    MessageBox.Show("失败" + ex.Message)

                End Try
            Else
                MessageBox.Show("密码不能为空！")
            End If
        Else
            MessageBox.Show("没有设备连接或此数据库已加密！")

        End If

    End Sub


    Private Sub Button16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

        Dim urlstr As String = "http://www.evterix.example/kbsupdate/s3/upfile/var.txt"
        If clientstr.IsBusy Then
            clientstr.CancelAsync()
            Exit Sub
        End If
        Try
            Dim newvar As String = clientstr.DownloadString(New Uri(urlstr))
            ' Compares against Label5, the device's gpscar.exe version from the probe. If the
            ' probe shows the fallback text instead, the Version constructor throws and the outer
            ' catch shows the message.
            If New Version(newvar) > New Version(Label5.Text) Then
                If MessageBox.Show("有更新文件是否更新", "更新", _
               MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
               MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                    urlstr = "http://www.evterix.example/kbsupdate/s3/upfile/s3up.zip"
                    Button16.Text = "下载中"

                    If clientfile.IsBusy Then
                        clientfile.CancelAsync()
                        Exit Sub
                    End If
                    ' The down folder is created if missing. An earlier download is overwritten.
                    Dim savefile As String = apppath & "\down\" & "s3up.zip"
                    If Not System.IO.Directory.Exists(apppath & "\down") Then
                        System.IO.Directory.CreateDirectory(apppath & "\down")
                    End If

                    Try
                        clientfile.DownloadFile(New Uri(urlstr), savefile)
                        Button16.Text = "解压中"
                        ' Extracts into the device's debug folder. The probe afterwards refreshes
                        ' Label5 with the new version.
                        yashuzip.FastExtractZip(savefile, Me.filestr & "debug\", "", Nothing)
                        Button16.Text = "程序更新"
                        Button1_Click(sender, e)
                        MessageBox.Show("更新完成")

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                MessageBox.Show("已是最新版本！")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

End Class
