Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Xunit

' The start of TweakUtils through Form1 as the program runs it, and the settings files (settings\*.sf).
Public Class StartTests
    Private Shared ReadOnly SettingsDir As String = Path.Combine(My.Application.Info.DirectoryPath, "settings")
    Private Shared ReadOnly Settings As Global.My.MySettings = Global.My.MySettings.Default
    Private Const Branch As String = "Software\Sample Vendor"
    Friend Const UpdateURL As String = "http://updates.example/downloads/TweakUtils.exe"

    Public Sub New()
        ' The keys every Windows has and a new Mono registry lacks (as run.sh makes them).
        Registry.CurrentUser.CreateSubKey("Software").Close()
        Registry.ClassesRoot.CreateSubKey("CLSID").Close()
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace").Close()
    End Sub

    ''' <summary>
    ''' A proxy on 127.0.0.1 that answers the request for UpdateURL with the update, if one is given, and every other
    ''' request with the version file: "version%address", the version as the function gives it at that moment.
    ''' </summary>
    Friend Shared Function ServeVersionFile(version As Func(Of String), Optional update As Byte() = Nothing) As TcpListener
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim serve As New Threading.Thread(
            Sub()
                Try
                    Do
                        Using client = listener.AcceptTcpClient(), stream = client.GetStream(), reader As New StreamReader(stream)
                            Dim body = If(reader.ReadLine().Contains(UpdateURL) AndAlso update IsNot Nothing, update, Text.Encoding.ASCII.GetBytes(version() & "%" & UpdateURL))
                            While reader.ReadLine() <> ""
                            End While
                            Dim head = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & vbCrLf)
                            stream.Write(head, 0, head.Length)
                            stream.Write(body, 0, body.Length)
                        End Using
                    Loop
                Catch ex As Exception When TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is IOException
                End Try
            End Sub) With {.IsBackground = True}
        serve.Start()
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port)
        Return listener
    End Function

    <Fact>
    Public Sub FirstStartCreatesSettingsAndBranchAndTheNextStartShowsTheStoredValues()
        If Directory.Exists(SettingsDir) Then Directory.Delete(SettingsDir, True)
        Registry.CurrentUser.DeleteSubKeyTree(Branch, False)
        Settings.SettingsPrepared = False
        Settings.UpdateURL = ""
        Dim previousProxy = WebRequest.DefaultWebProxy
        Dim proxy = ServeVersionFile(Function() FileVersionInfo.GetVersionInfo(GetType(TweakUtils.Form1).Assembly.Location).FileVersion)
        Try
            Using first As New TweakUtils.Form1
                Start(first)
                For Each file In {"general", "representation", "devices", "security", "windows8"}
                    Assert.True(IO.File.Exists(Path.Combine(SettingsDir, file & ".sf")), file)
                Next
                Assert.NotNull(Registry.CurrentUser.OpenSubKey(Branch & "\TweakUtils\Accounts"))
                Assert.True(Settings.SettingsPrepared)
                Assert.Equal(UIFramework.SwitchState.Right, first.MetroSwitch1.SwitchState)
                Assert.Equal(0D, first.NumericUpDown1.Value)
                ' The start looks for updates: the same version stores the address and opens nothing.
                Dim until = DateTime.Now.AddSeconds(10)
                While Settings.UpdateURL = "" AndAlso DateTime.Now < until
                    Threading.Thread.Sleep(50)
                End While
                Assert.Equal(UpdateURL, Settings.UpdateURL)
                Application.DoEvents()
                Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is TweakUtils.Form11)

                ' The user's changes are written at once.
                first.MetroSwitch1.SwitchState = UIFramework.SwitchState.Left
                first.NumericUpDown1.Value = -60
                first.NumericUpDown3.Value = 5000
                first.GodMode = True
                first.CMDAccess = 2
                first.WriteGeneralSettings()
                first.WriteSecuritySettings()
            End Using

            Using second As New TweakUtils.Form1
                Start(second)
                Assert.Equal(UIFramework.SwitchState.Left, second.MetroSwitch1.SwitchState)
                Assert.Equal(UIFramework.SwitchState.Right, second.MetroSwitch2.SwitchState)
                Assert.Equal(UIFramework.SwitchState.Left, second.MetroSwitch15.SwitchState)
                Assert.Equal(UIFramework.SwitchState.Right, second.MetroSwitch16.SwitchState)
                Assert.Equal(-60D, second.NumericUpDown1.Value)
                Assert.Equal(5000D, second.NumericUpDown3.Value)
                Assert.Equal(2, second.ComboBox1.SelectedIndex)
            End Using
        Finally
            proxy.Stop()
            WebRequest.DefaultWebProxy = previousProxy
        End Try
    End Sub

    ' Each file's keys, as Write*Settings writes and Read*Settings looks for them (some keys contain others).
    Private Shared ReadOnly Files As String()() = {
        New String() {"General", "GodMode", "BootOptimizing", "ConfirmFileDeleteDialog", "AutoRebootAfterUpdate", "WinX", "TaskManager",
            "WebSearchPrompt", "AutoRebootAfterCrash", "ForceShutdown", "ErrorReporting", "SimpleFileSharing", "KernelInMemory",
            "ClearPageFileAtShutdown", "BandwidthLimit", "VerboseLogging"},
        New String() {"Representation", "BorderWidth", "PaddedBorderWidth", "AeroPeekDelayTime", "ShortcutArrows", "PaintDesktopVersion",
            "DisplayTrayItems", "AnimateWindow", "AeroShake", "AeroSnap", "NotificationBalloons", "DesktopPreview", "TaskbarVisible",
            "ExtendedContextMenu", "RecycleBinOnComputer"},
        New String() {"Devices", "LowDiskSpaceCheck"},
        New String() {"Security", "CMDAccess", "Firewall", "UserAccountControl"},
        New String() {"Windows8", "LockScreen", "Charmbar", "HotCorners", "SkipMetroStartScreen", "UninstallFromStart", "ChangeStartScreenBackground"}}

    <Fact>
    Public Sub EverySettingsFileGivesBackWhatWasWritten()
        Directory.CreateDirectory(SettingsDir)
        ' Neighbouring values differ, and every value is read once as True and once as False.
        For Each firstValue In {True, False}
            Using writer As New TweakUtils.Form1, reader As New TweakUtils.Form1
                Dim expected As New Dictionary(Of String, Object)
                For Each file In Files
                    Dim value = firstValue
                    For Each name In file.Skip(1)
                        Dim field = GetType(TweakUtils.Form1).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic)
                        If field.FieldType Is GetType(Boolean) Then
                            expected(name) = value
                        Else
                            expected(name) = If(value, -45, 2) - expected.Count
                        End If
                        field.SetValue(writer, expected(name))
                        value = Not value
                    Next
                    CallByName(writer, "Write" & file(0) & "Settings", CallType.Method)
                    CallByName(reader, "Read" & file(0) & "Settings", CallType.Method)
                Next
                For Each pair In expected
                    Assert.Equal(pair.Value, GetType(TweakUtils.Form1).GetField(pair.Key, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(reader))
                Next
            End Using
        Next
    End Sub
End Class
