Imports System.Drawing
Imports System.IO
Imports System.Net
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Xunit

' The tweak tabs and the tray menu of Form1 through its own handlers: a change reaches its line of settings\*.sf and the registry value
' its settings object sets; a reset writes the defaults. Registry and settings folder as in StartTests; the desktop
' (GodMode) and %windir% (logon background) are folders of the test output.
Public Class TweakTabsTests
    Private Shared ReadOnly SettingsDir As String = Path.Combine(My.Application.Info.DirectoryPath, "settings")
    Private Shared ReadOnly Settings As Global.My.MySettings = Global.My.MySettings.Default
    Private Shared ReadOnly Work As String = Path.Combine(My.Application.Info.DirectoryPath, "tweaktabs")
    Private Const Desktop As String = "HKEY_CURRENT_USER\Control Panel\Desktop"
    Private Const Policies As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\"
    Private Const ControlPanelGuid As String = "{D14ED2E1-C75B-443c-BD7C-FC03B2F08C19}"
    Private Const NameSpaceKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace"

    Public Sub New()
        Registry.CurrentUser.CreateSubKey("Software").Close()
        Registry.ClassesRoot.CreateSubKey("CLSID").Close()
        Registry.LocalMachine.CreateSubKey(NameSpaceKey).Close()
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Path.Combine(Work, "Desktop"))
        Environment.SetEnvironmentVariable("windir", Path.Combine(Work, "Windows"))
        ' The start reads the five files as they are here (no preparation) and finds no update (closed port).
        Directory.CreateDirectory(SettingsDir)
        For Each name In {"general", "representation", "devices", "security", "windows8"}
            File.WriteAllText(SettingsFile(name), "")
        Next
        Settings.SettingsPrepared = True
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:1")
    End Sub

    Private Shared Function SettingsFile(name As String) As String
        Return Path.Combine(SettingsDir, name & ".sf")
    End Function
    Private Shared Function Lines(name As String) As String()
        Return File.ReadAllLines(SettingsFile(name))
    End Function

    Private Shared Sub Switch(form As TweakUtils.Form1, number As Integer, state As UIFramework.SwitchState)
        CType(form.Controls.Find("MetroSwitch" & number, True).Single(), UIFramework.Switch).SwitchState = state
    End Sub

    ''' <summary>Clicks the button on its tab as a user does and answers the message box it shows with OK.</summary>
    Private Shared Sub Click(button As Button)
        Dim page = button.Parent
        While TypeOf page IsNot TabPage
            page = page.Parent
        End While
        CType(page.Parent, TabControl).SelectedTab = CType(page, TabPage)
        Dim answer As New Timer With {.Interval = 50}
        AddHandler answer.Tick, Sub()
                                    Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                    If box IsNot Nothing Then box.DialogResult = DialogResult.OK
                                End Sub
        answer.Start()
        button.PerformClick()
        answer.Dispose()
    End Sub

    <Fact>
    Public Sub GeneralSwitchesWriteTheirLineAndSettingAndTheResetTheDefaults()
        Dim keys = {"GodMode", "BootOptimizing", "ConfirmFileDeleteDialog", "AutoRebootAfterUpdate", "WinX", "TaskManager", "WebSearchPrompt",
            "AutoRebootAfterCrash", "ForceShutdown", "ErrorReporting", "SimpleFileSharing", "KernelInMemory", "ClearPageFileAtShutdown",
            "BandwidthLimit", "VerboseLogging"}
        Using form = Start()
            For i = 0 To keys.Length - 1 ' MetroSwitch15 to 29
                Switch(form, 15 + i, UIFramework.SwitchState.Left)
                Assert.Contains(keys(i) & ":True", Lines("general"))
            Next
            Assert.True(Directory.Exists(Path.Combine(Work, "Desktop", "GodMode.{ED7BA470-8E54-465E-825C-99712043E01C}")))
            Assert.Equal("1", Registry.GetValue(Desktop, "AutoEndTasks", Nothing))
            Switch(form, 20, UIFramework.SwitchState.Right)
            Assert.Contains("TaskManager:False", Lines("general"))
            Assert.Equal(1, Registry.GetValue(Policies & "System", "DisableTaskMgr", Nothing))

            Click(form.MetroButton5)
            Assert.Equal({"GodMode:False", "BootOptimizing:False", "ConfirmFileDeleteDialog:False", "AutoRebootAfterUpdate:True", "WinX:True",
                "TaskManager:True", "WebSearchPrompt:True", "AutoRebootAfterCrash:True", "ForceShutdown:False", "ErrorReporting:True",
                "SimpleFileSharing:True", "KernelInMemory:False", "ClearPageFileAtShutdown:False", "BandwidthLimit:True", "VerboseLogging:False"}, Lines("general"))
            Assert.False(Directory.Exists(Path.Combine(Work, "Desktop", "GodMode.{ED7BA470-8E54-465E-825C-99712043E01C}")))
            Assert.Equal("0", Registry.GetValue(Desktop, "AutoEndTasks", Nothing))
            Assert.Equal(0, Registry.GetValue(Policies & "System", "DisableTaskMgr", Nothing))
        End Using
    End Sub

    <Fact>
    Public Sub RepresentationKeepsBothBorderWidthsAndItsSwitchesAndResetWrite()
        ' "Border_Width" is not found in "PaddedBorderWidth", so each width is read from its own line.
        File.WriteAllLines(SettingsFile("representation"), {"PaddedBorderWidth:-45", "Border_Width:-30"})
        Using form = Start()
            Assert.Equal(-30D, form.NumericUpDown1.Value)
            Assert.Equal(-45D, form.NumericUpDown2.Value)
            ' A change of one width sends the other as read, not as 0.
            form.NumericUpDown1.Value = -15
            Assert.Equal({"Border_Width:-15", "PaddedBorderWidth:-45"}, Lines("representation").Take(2))
            Assert.Equal("-15", Registry.GetValue(Desktop & "\WindowMetrics", "BorderWidth", Nothing))
            Assert.Equal("-45", Registry.GetValue(Desktop & "\WindowMetrics", "PaddedBorderWidth", Nothing))
            Switch(form, 30, UIFramework.SwitchState.Left)
            Switch(form, 31, UIFramework.SwitchState.Left)
            Assert.Contains("ExtendedContextMenu:True", Lines("representation"))
            Assert.Contains("RecycleBinOnComputer:True", Lines("representation"))
            Assert.NotNull(Registry.ClassesRoot.OpenSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\Copy To"))
            Assert.NotNull(Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\MyComputer\NameSpace\{645FF040-5081-101B-9F08-00AA002F954E}"))

            Click(form.MetroButton2)
            Assert.Equal({"Border_Width:-60", "PaddedBorderWidth:-15", "AeroPeekDelayTime:500"}, Lines("representation").Take(3))
            Assert.Contains("ExtendedContextMenu:False", Lines("representation"))
            Assert.Null(Registry.ClassesRoot.OpenSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\Copy To"))
            ' After the reset the other width is the default one.
            form.NumericUpDown2.Value = -30
            Assert.Equal("-60", Registry.GetValue(Desktop & "\WindowMetrics", "BorderWidth", Nothing))
            Assert.Equal("-30", Registry.GetValue(Desktop & "\WindowMetrics", "PaddedBorderWidth", Nothing))
        End Using
    End Sub

    <Fact>
    Public Sub DevicesActOnMonitorAndTrayAndTheResetOnTheDiskCheck()
        Global.Devices.MonitorDevice.Orientation = 2
        Using form = Start()
            Assert.Equal(2, Global.Devices.MonitorDevice.Orientation) ' Load's Querformat changes nothing
            Switch(form, 10, UIFramework.SwitchState.Right)
            Assert.Equal({"LowDiskSpaceCheck:False"}, Lines("devices"))
            Assert.Equal(1, Registry.GetValue(Policies & "Explorer", "NoLowDiskSpaceChecks", Nothing))
            form.ComboBox3.SelectedIndex = 3
            Assert.Equal(3, Global.Devices.MonitorDevice.Orientation) ' Hochformat (gedreht)
            Switch(form, 11, UIFramework.SwitchState.Left)
            Assert.False(Global.Devices.MonitorDevice.PoweredOn)
            Switch(form, 11, UIFramework.SwitchState.Right)
            Assert.True(Global.Devices.MonitorDevice.PoweredOn)
            Switch(form, 12, UIFramework.SwitchState.Left)
            Assert.True(Global.Devices.DiscDrive.TrayOpen)
            Switch(form, 12, UIFramework.SwitchState.Right)
            Assert.False(Global.Devices.DiscDrive.TrayOpen)

            Click(form.MetroButton3)
            Assert.Equal(0, Global.Devices.MonitorDevice.Orientation)
            Assert.Equal({"LowDiskSpaceCheck:True"}, Lines("devices"))
            Assert.Equal(0, Registry.GetValue(Policies & "Explorer", "NoLowDiskSpaceChecks", Nothing))
        End Using
    End Sub

    <Fact>
    Public Sub SecurityStoresTheCommandLineIndexAsItsDisableCmdValue()
        Using form = Start()
            ' The items are in the order of Windows.CMDAccess: the index is the DisableCMD value and the stored one.
            For Each index In {2, 1}
                form.ComboBox1.SelectedIndex = index
                Assert.Equal(index, Registry.GetValue("HKEY_CURRENT_USER\Software\Policies\Microsoft\Windows\System", "DisableCMD", Nothing))
                Assert.Contains("CMDAccess:" & index, Lines("security"))
            Next
            Switch(form, 13, UIFramework.SwitchState.Right)
            Switch(form, 14, UIFramework.SwitchState.Right)
            Assert.Equal({"CMDAccess:1", "Firewall:False", "UserAccountControl:False"}, Lines("security"))
            Assert.Equal(0, Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SharedAccess\Parameters\FirewallPolicy\PublicProfile").GetValue("EnableFirewall"))
            Assert.Equal(0, Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System").GetValue("EnableLUA"))

            Click(form.MetroButton4)
            Assert.Equal({"CMDAccess:0", "Firewall:True", "UserAccountControl:True"}, Lines("security"))
            Assert.Equal(0, Registry.GetValue("HKEY_CURRENT_USER\Software\Policies\Microsoft\Windows\System", "DisableCMD", Nothing))
            Assert.Equal(1, Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System").GetValue("EnableLUA"))
        End Using
    End Sub

    <Fact>
    Public Sub Windows8SwitchesWriteTheirLineAndTheResetTheDefaults()
        Dim keys = {"LockScreen", "Charmbar", "HotCorners", "SkipMetroStartScreen", "UninstallFromStart", "ChangeStartScreenBackground"}
        Using form = Start()
            For i = 0 To keys.Length - 1 ' MetroSwitch32 to 37
                Switch(form, 32 + i, UIFramework.SwitchState.Left)
                Assert.Contains(keys(i) & ":True", Lines("windows8"))
            Next
            Switch(form, 32, UIFramework.SwitchState.Right)
            Assert.Contains("LockScreen:False", Lines("windows8"))
            Assert.Equal(1, Registry.LocalMachine.OpenSubKey("SOFTWARE\Policies\Microsoft\Windows\Personalization").GetValue("NoLockScreen"))

            Click(form.MetroButton11)
            Assert.Equal({"LockScreen:True", "Charmbar:True", "HotCorners:True", "SkipMetroStartScreen:False", "UninstallFromStart:True",
                "ChangeStartScreenBackground:True"}, Lines("windows8"))
            Assert.Equal(0, Registry.LocalMachine.OpenSubKey("SOFTWARE\Policies\Microsoft\Windows\Personalization").GetValue("NoLockScreen"))
        End Using
    End Sub

    <Fact>
    Public Sub LogonBackgroundIsAppliedRefusedWhenTooLargeAndRestored()
        Dim picture = Path.Combine(Work, "bild.png")
        Directory.CreateDirectory(Work)
        Using bitmap As New Bitmap(640, 480)
            bitmap.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Dim background = Path.Combine(Work, "Windows", "System32", "oobe", "info", "backgrounds", "backgroundDefault.jpg")
        Using form = Start()
            form.ImagePath = picture ' as MetroButton14 sets it
            ' Windows 8 has no such background: there Load disables the two buttons.
            form.MetroButton6.Enabled = True
            form.MetroButton7.Enabled = True
            Click(form.MetroButton6)
            Using saved = Image.FromFile(background)
                Assert.Equal(Imaging.ImageFormat.Jpeg, saved.RawFormat)
            End Using
            Dim logonUI = "SOFTWARE\Microsoft\Windows\CurrentVersion\Authentication\LogonUI\Background"
            Assert.Equal(1, Registry.LocalMachine.OpenSubKey(logonUI).GetValue("OEMBackground"))
            ' A picture above 256 KB even at the lowest quality (noise) is refused: the background in use stays.
            Dim applied = File.ReadAllBytes(background)
            Using noise As New Bitmap(2000, 1500, Imaging.PixelFormat.Format24bppRgb)
                Dim bits = noise.LockBits(New Rectangle(Point.Empty, noise.Size), Imaging.ImageLockMode.WriteOnly, noise.PixelFormat)
                Dim bytes(bits.Stride * noise.Height - 1) As Byte
                Call New Random(1).NextBytes(bytes)
                Runtime.InteropServices.Marshal.Copy(bytes, 0, bits.Scan0, bytes.Length)
                noise.UnlockBits(bits)
                noise.Save(picture, Imaging.ImageFormat.Bmp)
            End Using
            Click(form.MetroButton6)
            Assert.Equal(applied, File.ReadAllBytes(background))
            Assert.Equal(1, Registry.LocalMachine.OpenSubKey(logonUI).GetValue("OEMBackground"))
            Click(form.MetroButton7)
            Assert.False(File.Exists(background))
            Assert.Equal(0, Registry.LocalMachine.OpenSubKey(logonUI).GetValue("OEMBackground"))
        End Using
    End Sub

    <Fact>
    Public Sub TrayMenuShowsAndHidesTheGadgetAndBeendenEndsTheProgram()
        Dim gadgetShown As New List(Of Boolean)
        Dim steps = 0
        Using form = Start(), tick As New Timer With {.Interval = 200}
            AddHandler tick.Tick, Sub()
                                      steps += 1
                                      If steps <= 2 Then
                                          form.GadgetVersionAnzeigenversteckenToolStripMenuItem.PerformClick()
                                          gadgetShown.Add(Application.OpenForms.OfType(Of TweakUtils.Form12).Any(Function(f) f.Visible))
                                      ElseIf steps = 3 Then
                                          form.BeendenToolStripMenuItem.PerformClick()
                                      Else
                                          form.Close() ' Beenden did not end the message loop
                                      End If
                                  End Sub
            tick.Start()
            Application.Run(form)
            Assert.Equal({True, False}, gadgetShown)
            Assert.Equal(3, steps)
        End Using
    End Sub

    <Fact>
    Public Sub AutostartAndControlPanelChangeOnlyWhenTheUserTicks()
        Dim run = "Software\Microsoft\Windows\CurrentVersion\Run"
        Registry.CurrentUser.CreateSubKey(run).DeleteValue("TweakUtils", False)
        Registry.ClassesRoot.CreateSubKey("CLSID\" & ControlPanelGuid).Close()
        Registry.LocalMachine.CreateSubKey(NameSpaceKey & "\" & ControlPanelGuid).SetValue(Nothing, "vorher")
        Settings.Autostart = True
        Settings.InControlPanel = True
        Using form = Start()
            ' Load shows both as stored and writes nothing.
            Assert.True(form.MetroCheck1.Checked And form.MetroCheck3.Checked)
            Assert.Null(Registry.CurrentUser.OpenSubKey(run).GetValue("TweakUtils"))
            Assert.Equal("vorher", Registry.LocalMachine.OpenSubKey(NameSpaceKey & "\" & ControlPanelGuid).GetValue(Nothing))

            form.MetroCheck1.Checked = False
            Assert.False(Settings.Autostart)
            form.MetroCheck1.Checked = True
            Assert.True(Settings.Autostart)
            Assert.Equal(Application.ExecutablePath, Registry.CurrentUser.OpenSubKey(run).GetValue("TweakUtils"))
            form.MetroCheck3.Checked = False
            Assert.Null(Registry.ClassesRoot.OpenSubKey("CLSID\" & ControlPanelGuid))
            Assert.Null(Registry.LocalMachine.OpenSubKey(NameSpaceKey & "\" & ControlPanelGuid))
            form.MetroCheck3.Checked = True
            Assert.Equal("TweakUtils", Registry.ClassesRoot.OpenSubKey("CLSID\" & ControlPanelGuid).GetValue(Nothing))
            form.MetroCheck1.Checked = False
            Assert.Null(Registry.CurrentUser.OpenSubKey(run).GetValue("TweakUtils"))
        End Using
    End Sub
End Class
