Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Drives Updater's Form1 check as a user does, against a server on 127.0.0.1 that the process reaches
''' through http_proxy in place of updates.example.
''' </summary>
Public Class UpdaterTests

    Private Shared ReadOnly Server As New TcpListener(IPAddress.Loopback, 0)
    Private Shared ReadOnly Files As New Concurrent.ConcurrentDictionary(Of String, Byte())
    Private Const Installed As String = "3.1.4.1" ' FileVersion of this assembly (UpdaterTests.vbproj)
    Private Shared ReadOnly UpdateName As String = "TweakUtils_" & Guid.NewGuid().ToString("N") & ".exe"

    Shared Sub New()
        Server.Start()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & CType(Server.LocalEndpoint, IPEndPoint).Port)
        Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
        t.Start()
        ' Updater reads TweakUtils.exe's file version from its own folder.
        File.Copy(GetType(UpdaterTests).Assembly.Location, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TweakUtils.exe"), True)
    End Sub

    ''' <summary>Answers each proxied request (absolute URL in the request line) by its path, 404 if unknown.</summary>
    Private Shared Sub Serve()
        Do
            Using c = Server.AcceptTcpClient(), s = c.GetStream()
                Dim r As New StreamReader(s)
                Dim target = r.ReadLine().Split(" "c)(1)
                Do While r.ReadLine() <> ""
                Loop
                Dim body As Byte() = Nothing
                Dim found = Files.TryGetValue(New Uri(target).AbsolutePath, body)
                Dim head = Encoding.ASCII.GetBytes(If(found, "HTTP/1.0 200 OK", "HTTP/1.0 404 Not Found") & vbCrLf & "Content-Length: " & If(found, body.Length, 0) & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                s.Write(head, 0, head.Length)
                If found Then s.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub

    Private Shared Sub WaitUntil(main As Form, condition As Func(Of Boolean))
        Dim sw = Stopwatch.StartNew()
        Do Until CBool(main.Invoke(condition))
            If sw.Elapsed.TotalSeconds > 30 Then Throw New TimeoutException()
            Thread.Sleep(100)
        Loop
    End Sub

    Private Shared Function Find(f As Form, name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    ''' <summary>Starts Form1 on a UI thread, clicks "Überprüfen" and hands the result window to check; closes it with its second button.</summary>
    Private Shared Sub RunCheck(newVersion As String, check As Action(Of Form, Form))
        Files("/documents/tweakutils_version.txt") = Encoding.ASCII.GetBytes(newVersion & "%http://updates.example/downloads/" & UpdateName)
        Dim ui As Thread = Nothing
        Dim main = StartCheck(ui)
        WaitUntil(main, Function() Application.OpenForms("Form2") IsNot Nothing AndAlso Application.OpenForms("Form2").Visible)
        Dim result = CType(main.Invoke(Function() Application.OpenForms("Form2")), Form)
        check(main, result)
        main.Invoke(Sub() CType(Find(result, "Button1"), Button).PerformClick())
        Assert.True(ui.Join(30000))
    End Sub

    Private Shared Function StartCheck(ByRef ui As Thread) As Form
        Dim main As Form = Nothing
        Dim ready As New ManualResetEventSlim()
        ui = New Thread(Sub()
                            main = New Updater.Form1()
                            AddHandler main.Shown, Sub() ready.Set()
                            Application.Run(main)
                        End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        Assert.True(ready.Wait(30000))
        main.Invoke(Sub() CType(Find(main, "Button2"), Button).PerformClick())
        Return main
    End Function

    <Fact>
    Public Sub NewVersionOffersTheUpdateAndButton2DownloadsIt()
        RunCheck("3.2.0.0",
            Sub(main, result)
                main.Invoke(Sub()
                                Assert.Equal("Update verfügbar", result.Text)
                                Assert.Equal("Aktuelle Version: " & Installed, Find(result, "Label2").Text)
                                Assert.Equal("Neue Version: 3.2.0.0", Find(result, "Label3").Text)
                                Assert.True(Find(result, "Button2").Visible)
                                Assert.False(main.Visible)
                            End Sub)
                Dim button2 = CType(Find(result, "Button2"), Button)

                ' The server does not have the file yet: the window says so and lets the user try again.
                main.Invoke(Sub() button2.PerformClick())
                WaitUntil(main, Function() button2.Enabled)
                Assert.Equal("Das Update konnte nicht heruntergeladen werden.", Find(result, "Label1").Text)

                Dim update = Encoding.ASCII.GetBytes("MZ update " & New String("x"c, 10000))
                Files("/downloads/" & UpdateName) = update
                main.Invoke(Sub() button2.PerformClick())
                WaitUntil(main, Function() Find(result, "Label1").Text = "Das Update wurde heruntergeladen.")
                Dim target = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads", UpdateName)
                Try
                    Assert.Equal(target, Find(result, "Label3").Text)
                    Assert.Equal(update, File.ReadAllBytes(target))
                Finally
                    File.Delete(target)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub SameVersionSaysNoUpdateWithoutButton2()
        RunCheck(Installed,
            Sub(main, result)
                main.Invoke(Sub()
                                Assert.Equal("Kein Update verfügbar", result.Text)
                                Assert.Equal(Installed, Find(result, "Label2").Text)
                                Assert.False(Find(result, "Label3").Visible)
                                Assert.False(Find(result, "Button2").Visible)
                            End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub UnreachableVersionFileIsReportedAndTheWindowStays()
        Files.TryRemove("/documents/tweakutils_version.txt", Nothing)
        Dim ui As Thread = Nothing
        Dim main = StartCheck(ui)
        WaitUntil(main, Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.Text = "Verbindungsfehler"))
        Dim box = Application.OpenForms.Cast(Of Form).First(Function(f) f.Text = "Verbindungsfehler")
        box.Invoke(Sub() box.DialogResult = DialogResult.OK)
        WaitUntil(main, Function() CType(Find(main, "ProgressBar1"), ProgressBar).Style = ProgressBarStyle.Continuous)
        main.Invoke(Sub()
                        Assert.True(main.Visible)
                        CType(Find(main, "Button1"), Button).PerformClick()
                    End Sub)
        Assert.True(ui.Join(30000))
    End Sub
End Class
