Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports Xunit

' Form5 downloads and Form6 uploads against servers on 127.0.0.1 as a user runs them.
Public Class NetToolsTests
    Private ReadOnly Data As Byte() = Enumerable.Range(0, 300000).Select(Function(i) CByte(i Mod 251)).ToArray()
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
    Private ReadOnly Dialogs As New Answerer

    Public Sub New()
        Directory.CreateDirectory(Folder)
    End Sub

    ''' <summary>Clicks the button, then runs the form's messages until the worker thread in field has ended.</summary>
    Private Shared Sub RunThread(form As Form, button As Button, field As String)
        button.PerformClick()
        Dim worker = CType(form.GetType().GetField(field, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), Thread)
        Dim until = DateTime.Now.AddSeconds(30)
        While (worker.IsAlive OrElse worker.ThreadState = ThreadState.Unstarted) AndAlso DateTime.Now < until
            Application.DoEvents()
        End While
        For i = 1 To 10
            Application.DoEvents()
        Next
    End Sub

    Private Shared Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    <Fact>
    Public Sub Form5DownloadsWithProgressInTheChosenUnits()
        Dim listener As New HttpListener
        Dim url = "http://127.0.0.1:" & FreePort() & "/"
        listener.Prefixes.Add(url)
        listener.Start()
        Dim serve As New Thread(
            Sub()
                Try
                    Do
                        Dim context = listener.GetContext()
                        context.Response.ContentLength64 = Data.Length
                        context.Response.OutputStream.Write(Data, 0, Data.Length)
                        context.Response.Close()
                    Loop
                Catch ex As Exception When TypeOf ex Is HttpListenerException OrElse TypeOf ex Is ObjectDisposedException
                End Try
            End Sub) With {.IsBackground = True}
        serve.Start()
        Dim saved = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = Nothing
        Try
            Using form As New TweakUtils.Form5
                form.Show()
                form.TextBox1.Text = url & "files/setup.zip"
                form.BytesToolStripMenuItem.PerformClick()
                form.SekundenToolStripMenuItem.PerformClick()
                Dialogs.Answer(DialogResult.OK, Path.Combine(Folder, "one.zip"))
                RunThread(form, form.MetroButton1, "DownloadThread")
                Assert.Equal(Data, File.ReadAllBytes(Path.Combine(Folder, "one.zip")))
                Assert.Equal({"300000 B von 300000 B", "100 %"}, {form.Label2.Text, form.Label3.Text})
                Assert.Matches("^\d+ KB/s$", form.Label4.Text)
                Assert.Matches("^\d+ Sekunden verbleibend$", form.Label5.Text)
                Assert.Equal(100L, form.MetroProgress1.Value)
                Assert.Equal({TaskbarProgressBarState.Normal, 100, 100}, {TaskbarManager.Instance.ProgressState, TaskbarManager.Instance.ProgressValue, TaskbarManager.Instance.ProgressMaximum})
                ' A second download with the same object, shown in KB and minutes from the first report on.
                form.KilobytesToolStripMenuItem.PerformClick()
                form.MinutenToolStripMenuItem.PerformClick()
                Dialogs.Answer(DialogResult.OK, Path.Combine(Folder, "two.zip"))
                RunThread(form, form.MetroButton1, "DownloadThread")
                Assert.Equal(Data, File.ReadAllBytes(Path.Combine(Folder, "two.zip")))
                Assert.Equal({"293 KB von 293 KB", "100 %", "0 Minuten verbleibend"}, {form.Label2.Text, form.Label3.Text, form.Label5.Text})
                ' A download whose window is closed (run here on the test's thread): the first progress finds no
                ' window, and the download ends there.
                form.Close()
                GetType(TweakUtils.Form5).GetMethod("Download_Download", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {url & "files/setup.zip"})
                Assert.True(New FileInfo(Path.Combine(Folder, "two.zip")).Length < Data.Length)
            End Using
        Finally
            WebRequest.DefaultWebProxy = saved
            listener.Close()
            Directory.Delete(Folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub Form6UploadsToFtpWithTheGivenCredentials()
        Dim root = Path.Combine(Folder, "ftp")
        Directory.CreateDirectory(Path.Combine(root, "in"))
        File.WriteAllBytes(Path.Combine(Folder, "bericht.bin"), Data)
        Dim port = FreePort()
        Dim server = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & port & " -w -d """ & root & """ -u tweak -P geheim") With {.UseShellExecute = False, .RedirectStandardError = True})
        Try
            Dim until = DateTime.Now.AddSeconds(20)
            Do
                Try
                    Using New TcpClient("127.0.0.1", port)
                    End Using
                    Exit Do
                Catch ex As SocketException When DateTime.Now < until
                    Thread.Sleep(100)
                End Try
            Loop
            Using form As New TweakUtils.Form6
                form.Show()
                ' To the server's root folder: the file keeps its name.
                form.TextBox1.Text = "ftp://127.0.0.1:" & port & "/"
                form.TextBox2.Text = Path.Combine(Folder, "bericht.bin")
                form.BytesToolStripMenuItem.PerformClick()
                form.SekundenToolStripMenuItem.PerformClick()
                Dialogs.Answer(DialogResult.OK, "tweak", "geheim")
                form.MetroButton1.PerformClick()
                ' A click while the upload runs starts nothing and asks nothing.
                Dialogs.Answer(DialogResult.Cancel)
                RunThread(form, form.MetroButton1, "UploadThread")
                Assert.Equal(1, Dialogs.Titles.Count)
                Dialogs.Forget()
                Assert.Equal(Data, File.ReadAllBytes(Path.Combine(root, "bericht.bin")))
                Assert.Equal({"300000 B von 300000 B", "100 %"}, {form.Label2.Text, form.Label3.Text})
                Assert.Matches("^\d+ KB/s$", form.Label4.Text)
                Assert.Matches("^\d+ Sekunden verbleibend$", form.Label5.Text)
                Assert.Equal(100L, form.MetroProgress1.Value)
                ' Again, after the first thread has ended, to a file name of its own and in KB and minutes.
                form.TextBox1.Text = "ftp://127.0.0.1:" & port & "/in/kopie.bin"
                form.KilobytesToolStripMenuItem.PerformClick()
                form.MinutenToolStripMenuItem.PerformClick()
                Dialogs.Answer(DialogResult.OK, "tweak", "geheim")
                RunThread(form, form.MetroButton1, "UploadThread")
                Assert.Equal(Data, File.ReadAllBytes(Path.Combine(root, "in", "kopie.bin")))
                Assert.Equal({"293 KB von 293 KB", "100 %", "0 Minuten verbleibend"}, {form.Label2.Text, form.Label3.Text, form.Label5.Text})
            End Using
        Finally
            server.Kill()
            server.WaitForExit()
            Directory.Delete(Folder, True)
        End Try
    End Sub
End Class
