Imports System.IO
Imports System.Reflection
Imports System.Threading

'测试用：像程序那样打开 Form1，布置替身设备，回答弹出的对话框
Module Ui
    ''' <summary>
    ''' Texts of the message boxes handled since the last Answer call, in the order they were
    ''' handled.
    ''' </summary>
    Public Said As New List(Of String)
    ''' <summary>
    ''' Answers still waiting for dialogs: button texts, or delegates that Tick runs just before it
    ''' clicks.
    ''' </summary>
    Private answers As New Queue(Of Object)
    ''' <summary>
    ''' Forms are never removed from this set, so Tick answers each dialog only once, even if it
    ''' stays open across ticks.
    ''' </summary>
    Private handled As New HashSet(Of Form)
    Private timer1 As Windows.Forms.Timer
    ''' <summary>
    ''' AutoResetEvent: one successful WaitOne in Wait consumes the signal, and Start resets it for
    ''' each new form.
    ''' </summary>
    Private worked As New AutoResetEvent(False)

    '清空程序旁的文件夹，挂接 dev（Nothing 为不挂接），打开主窗体
    Function Start(ByVal dev As String) As gpscaradmin.Form1
        ' Gives the test thread a WinForms synchronization context, so BackgroundWorker completion
        ' events are posted back to this thread.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        ' Emptying these folders means each test starts without earlier backups, scripts or
        ' downloads.
        For Each d As String In {"linebak", "bakapp", "update", "down"}
            Dim dir As String = Path.Combine(Application.StartupPath, d)
            If Directory.Exists(dir) Then Directory.Delete(dir, True)
            Directory.CreateDirectory(dir)
        Next
        Plug(dev)
        Dim f As New gpscaradmin.Form1
        '排在程序的 DoWork 之后：后台任务做完时发出信号
        AddHandler f.BackgroundWorker1.DoWork, Sub() worked.Set()
        worked.Reset()
        f.Show()
        ' DoEvents lets queued startup messages such as Shown run before the test clicks anything.
        Application.DoEvents()
        Return f
    End Function

    Sub Plug(ByVal dev As String)
        ' Class1.getyd reads this variable on every call, so a device plugged in here is seen
        ' without restarting the form.
        Environment.SetEnvironmentVariable("GPSCARADMIN_DEVICE", dev)
    End Sub

    '在临时文件夹里布置一台替身设备
    Function Device() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' A fresh random folder keeps devices from sharing a database; the four id parts join into
        ' the device id, E3 + 0001 + -A + -B giving E30001-A-B.
        mkdevice.lay(dir, {"E3", "0001", "-A", "-B"})
        Return dir
    End Function

    '依次回答接下来的对话框：按钮文字，或先做一件事再给出按钮文字的函数；消息框的文字记在 Said
    Sub Answer(ParamArray buttons() As Object)
        answers = New Queue(Of Object)(buttons)
        Said.Clear()
        ' Disposing the old timer stops it, so only one timer answers dialogs at a time.
        If timer1 IsNot Nothing Then timer1.Dispose()
        timer1 = New Windows.Forms.Timer With {.Interval = 20}
        AddHandler timer1.Tick, AddressOf Tick
        timer1.Start()
    End Sub

    '回答打开文件对话框：在文件名框里填上 file，再点 Open
    Function Choose(ByVal file As String) As Func(Of String)
        Return Function()
                   ' The newest modal form is taken to be the open-file dialog.
                   Dim dlg As Form = Application.OpenForms.Cast(Of Form)().Last(Function(x) x.Modal)
                   ' The file name combo box is found by its preset text and given the full path,
                   ' so the Open click that follows chooses that file.
                   dlg.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "OpenFileDialog1").Text = file
                   Return "Open"
               End Function
    End Function

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        ' ToList takes a snapshot, so forms that open or close meanwhile do not disturb the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            '后台线程弹出的消息框可能还没放好按钮，等下一次
            If f.Modal AndAlso Buttons(f).Any() AndAlso handled.Add(f) Then
                ' Only forms with a private msgbox_text field add to Said; other dialogs are
                ' answered without a record.
                Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If text IsNot Nothing Then Said.Add(text.GetValue(f))
                Dim a As Object = If(answers.Count > 0, answers.Dequeue(), Nothing)
                ' A delegate runs here, before the button is picked, so its side effects (plugging
                ' a device, filling a file name) happen while the dialog is still open.
                If TypeOf a Is [Delegate] Then a = CType(a, [Delegate]).DynamicInvoke()
                '没有给出回答时点最后一个按钮（否、取消），测试不会停住
                Dim b As Button = If(Buttons(f).FirstOrDefault(Function(x) x.Text = a), Buttons(f).Last())
                '在对话框自己的线程上点
                b.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))
            End If
        Next
    End Sub

    Private Function Buttons(ByVal c As Control) As IEnumerable(Of Button)
        ' Collects buttons at every depth: direct children first, then each child's descendants,
        ' recursively.
        Return c.Controls.OfType(Of Button)().Concat(c.Controls.Cast(Of Control)().SelectMany(AddressOf Buttons))
    End Function

    '等后台任务做完（最多 30 秒）。后台线程弹出消息框时主线程不处理消息：Mono 下两个线程同时画窗体会崩溃
    Sub Wait(ByVal f As gpscaradmin.Form1)
        Dim until As Date = Now.AddSeconds(30)
        ' The timer cannot fire while this loop blocks, so Tick is called directly every 20 ms
        ' until the worker signals or the deadline passes.
        Do Until worked.WaitOne(20) Or Now > until
            Tick(Nothing, Nothing)
        Loop
        ' After the signal DoWork has returned, but IsBusy stays true until the posted completion
        ' callback runs, which needs message pumping.
        Do While f.BackgroundWorker1.IsBusy And Now < until
            Application.DoEvents()
        Loop
        ' One more pump lets the completion handler's UI changes, such as the status label, show
        ' before the asserts.
        Application.DoEvents()
    End Sub
End Module
