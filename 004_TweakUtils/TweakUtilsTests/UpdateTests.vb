Imports System.IO
Imports System.Net
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Xunit

' "Nach Updates suchen" (MetroButton10 on "Über") through a proxy on 127.0.0.1, as in StartTests: an older version in the
' version file opens Form11, which downloads the address it names into ~/Downloads; a timer answers its message with Yes,
' which opens the folder through xdg-open (here a script on PATH that notes what it was given).
Public Class UpdateTests
    Private ReadOnly Update As Byte() = Enumerable.Range(0, 100000).Select(Function(i) CByte(i Mod 251)).ToArray()
    Private Version As String = FileVersionInfo.GetVersionInfo(GetType(TweakUtils.Form1).Assembly.Location).FileVersion
    Private Answered As String
    Private WithEvents Answerer As New Timer With {.Interval = 50}

    Private Sub Answerer_Tick(sender As Object, e As EventArgs) Handles Answerer.Tick
        Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If box Is Nothing Then Return
        Answered = box.Text & ": " & Application.OpenForms.OfType(Of TweakUtils.Form11).FirstOrDefault()?.Label2.Text
        box.DialogResult = DialogResult.Yes
    End Sub

    <Fact>
    Public Sub AboutButtonFindsAnOlderVersionAndForm11DownloadsIt()
        ' The keys every Windows has and a new Mono registry lacks, and the Downloads folder Windows always has.
        Registry.CurrentUser.CreateSubKey("Software").Close()
        Registry.ClassesRoot.CreateSubKey("CLSID").Close()
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace").Close()
        Dim downloaded = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads", "TweakUtils.exe")
        Directory.CreateDirectory(Path.GetDirectoryName(downloaded))
        File.Delete(downloaded)
        Global.My.MySettings.Default.SettingsPrepared = False
        Global.My.MySettings.Default.UpdateURL = ""
        Dim previousProxy = WebRequest.DefaultWebProxy
        Dim previousPath = Environment.GetEnvironmentVariable("PATH")
        Dim bin = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(bin)
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" > """ & bin & "/opened""" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(bin, "xdg-open") & """").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", bin & ":" & previousPath)
        ' The proxy answers the update address with the update and everything else with the version file.
        Dim listener = StartTests.ServeVersionFile(Function() Version, Update)
        Try
            Using form As New TweakUtils.Form1
                ' The start's check finds this program's version; the button's finds an older one.
                form.Show()
                Dim until = DateTime.Now.AddSeconds(20)
                While (form.FirstRun OrElse Global.My.MySettings.Default.UpdateURL = "") AndAlso DateTime.Now < until
                    Application.DoEvents()
                End While
                Assert.Equal(StartTests.UpdateURL, Global.My.MySettings.Default.UpdateURL)
                Version = "0.9.0.0"
                form.TabControl1.SelectedTab = form.TabPage9
                Answerer.Start()
                form.MetroButton10.PerformClick()
                until = DateTime.Now.AddSeconds(30)
                While (Answered Is Nothing OrElse Application.OpenForms.OfType(Of TweakUtils.Form11).Any()) AndAlso DateTime.Now < until
                    Application.DoEvents()
                End While
                Assert.Equal("Erfolgreich aktualisiert: 100 %", Answered)
                Assert.Equal(Update, File.ReadAllBytes(downloaded))
                until = DateTime.Now.AddSeconds(10)
                While Not File.Exists(Path.Combine(bin, "opened")) AndAlso DateTime.Now < until
                    Threading.Thread.Sleep(50)
                End While
                Assert.Equal(Path.GetDirectoryName(downloaded), File.ReadAllText(Path.Combine(bin, "opened")).Trim())
            End Using
        Finally
            Answerer.Dispose()
            listener.Stop()
            WebRequest.DefaultWebProxy = previousProxy
            Environment.SetEnvironmentVariable("PATH", previousPath)
            Directory.Delete(bin, True)
        End Try
    End Sub
End Class
