' Downloads a file from the address in Label3 into a "down" folder beside the executable, shows
' progress, then closes the form, leaving an outcome text in Label1. The load handler attaches the
' WebClient's progress and completion handlers, then starts the download through Button1_Click.
' Button1 also cancels a busy download, and Button2 cancels and closes.
Imports System.Net
Imports System.ComponentModel
Imports System.IO
Public Class downjd
    '这段的Button1_Click事件 是下载一个zip文件并存放到.exe的down目录。
    Dim apppath As String = Application.StartupPath
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim savepath As String = apppath & "\down\E3XECac3.zip"
        If Not (Directory.Exists(apppath & "\down")) Then
            Directory.CreateDirectory(apppath & "\down")
        End If
        URLAddress = Label3.Text
        ' A second click during a download cancels it rather than starting another; the completion
        ' handler then sees Cancelled and closes the form.
        If client.IsBusy Then
            client.CancelAsync()
            Return
        End If
        client.DownloadFileAsync(New Uri(URLAddress), savepath)
    End Sub
    Sub webClient_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)
        Me.pb1.Value = e.ProgressPercentage
        Me.lbl_pro.Text = e.ProgressPercentage.ToString() + "%"
        Me.lbl_detail.Text = String.Format("正在下载文件，完成进度{0}/{1}(字节）", e.BytesReceived, e.TotalBytesToReceive)
    End Sub
    Sub webClient_DownloadFileCompleted(sender As Object, e As AsyncCompletedEventArgs)
        If e.Cancelled Then
            Label1.Text = "用户取消"
            Me.Close()
        Else
            Try
                ' On success e.Error is Nothing, so reading Message throws; the empty Catch
                ' swallows that and falls through to the success text.
                If Not e.Error.Message = "" Then
                    client.Dispose()
                    Label1.Text = "系统取消"
                    Me.Close()
                    Return
                End If
            Catch ex As Exception
            End Try
            Label1.Text = "E3XECac3.zip"
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        client.CancelAsync()
        client.Dispose()
        Label1.Text = "用户取消"
        Me.Close()
    End Sub

    Dim client As New WebClient
    Dim URLAddress As String = ""
    Private Sub downjd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler client.DownloadProgressChanged, AddressOf webClient_DownloadProgressChanged
        AddHandler client.DownloadFileCompleted, AddressOf webClient_DownloadFileCompleted
        ' When Label3 still holds this literal, no download starts and the form closes with the
        ' cancel text.
        If Label3.Text = "下载网址" Then
            Label1.Text = "用户取消"
            Me.Close()
            Exit Sub
        Else
            ' Runs only after both handlers are attached, so progress and completion are reported.
            Button1_Click(sender, e)
        End If
    End Sub

End Class
