' Main settings window: on load it defers its setup to LoadSettingsAndInfos, which on a first
' start creates registry keys and the settings folder and writes every settings group from the
' current field values, then reads all five groups back into the Friend fields and shows each on a
' control. Each switch shows its field with Left for True and Right for False. The change handlers
' copy the new value to RepresentationSettings and to the matching field, set My.Settings.Changed
' and rewrite the representation file. FirstRun makes the handlers ignore changes caused by
' filling the controls during load. TrackBar1 sets monitor brightness directly and writes no
' settings file.
Imports TweakUtils.Win32Declarations
Imports System.IO

Namespace TweakUtils
Partial Public Class Form1
    Inherits UIFramework.Form

    ''' <summary>
    ''' MetroCheck2 and MetroCheck3 show My.Settings.GlassDesign and InControlPanel.
    ''' LoadSettingsAndInfos sets them near its end, while FirstRun is still True.
    ''' </summary>
    Friend WithEvents MetroCheck2 As Windows.Forms.MetroCheck
    Friend WithEvents MetroButton13 As UIFramework.Button
    Friend WithEvents MetroButton14 As UIFramework.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents MetroCheck3 As Windows.Forms.MetroCheck
    Friend WithEvents MetroButton12 As UIFramework.Button
    Friend WithEvents CommandLink5 As Windows.Forms.CommandLink
    Friend WithEvents CommandLink3 As Windows.Forms.CommandLink
    Friend WithEvents CommandLink4 As Windows.Forms.CommandLink
    Friend WithEvents CommandLink1 As Windows.Forms.CommandLink
    Friend WithEvents CommandLink2 As Windows.Forms.CommandLink
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GadgetVersionAnzeigenversteckenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ' The values of the settings files (settings\*.sf): Read*Settings fills them, Write*Settings writes them.
    Friend GodMode, BootOptimizing, ConfirmFileDeleteDialog, AutoRebootAfterUpdate, WinX, TaskManager, WebSearchPrompt,
        AutoRebootAfterCrash, ForceShutdown, ErrorReporting, SimpleFileSharing, KernelInMemory, ClearPageFileAtShutdown,
        BandwidthLimit, VerboseLogging As Boolean
    ''' <summary>
    ''' Representation group, one field per switch: ShortcutArrows through TaskbarVisible go to
    ''' MetroSwitch1 through MetroSwitch9, ExtendedContextMenu to MetroSwitch30 and
    ''' RecycleBinOnComputer to MetroSwitch31. Their handlers keep these fields in step with
    ''' RepresentationSettings.
    ''' </summary>
    Friend ShortcutArrows, PaintDesktopVersion, DisplayTrayItems, AnimateWindow, AeroShake, AeroSnap, NotificationBalloons,
        DesktopPreview, TaskbarVisible, ExtendedContextMenu, RecycleBinOnComputer As Boolean
    ''' <summary>
    ''' Shown in NumericUpDown1, NumericUpDown2 and NumericUpDown3. Each value must lie within its
    ''' control's Minimum to Maximum range, because setting NumericUpDown.Value outside that range
    ''' throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend BorderWidth, PaddedBorderWidth, AeroPeekDelayTime As Integer
    ''' <summary>
    ''' Working copy that the NumericUpDown1 and NumericUpDown2 handlers edit one member at a time.
    ''' Each handler then hands it whole to RepresentationSettings.WindowBorders, so both widths are
    ''' always passed together.
    ''' </summary>
    Friend WindowBorders As Windows.WindowBorder
    ''' <summary>
    ''' Shown on MetroSwitch10.
    ''' </summary>
    Friend LowDiskSpaceCheck As Boolean
    ''' <summary>
    ''' The item index of ComboBox1, 0 = Windows.CMDAccess.AllAccess.
    ''' </summary>
    Friend CMDAccess As Integer
    ''' <summary>
    ''' Shown on MetroSwitch13 and MetroSwitch14.
    ''' </summary>
    Friend Firewall, UserAccountControl As Boolean
    ''' <summary>
    ''' Shown on MetroSwitch32 to MetroSwitch37. These switches are disabled when the operating
    ''' system name contains no "8".
    ''' </summary>
    Friend LockScreen, Charmbar, HotCorners, SkipMetroStartScreen, UninstallFromStart, ChangeStartScreenBackground As Boolean
    ''' <summary>
    ''' True until LoadSettingsAndInfos has filled the controls; until then the handlers write nothing.
    ''' </summary>
    Friend FirstRun As Boolean = True
    Friend DesignChange As Boolean
    Friend ImagePath As String
    ''' <summary>
    ''' Load only schedules the real setup; see LoadAll.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadAll()
    End Sub
    ''' <summary>
    ''' Parameterless delegate matching LoadSettingsAndInfos, as BeginInvoke needs it.
    ''' </summary>
    Delegate Sub LoadAllDelegate()
    Private Sub LoadAll()
        ' BeginInvoke posts the call to the form's message queue, so LoadSettingsAndInfos runs on
        ' the UI thread after Load has returned. The controls can therefore be set directly from
        ' there.
        Me.BeginInvoke(New LoadAllDelegate(AddressOf LoadSettingsAndInfos))
    End Sub
    ''' <summary>
    ''' Runs once per start, in a fixed order: glass flag, first-start preparation, reading all
    ''' groups, filling the controls, the overview, the update check, the check boxes. FirstRun is
    ''' cleared last.
    ''' </summary>
    Private Sub LoadSettingsAndInfos()
        ' With the glass design on, both labels get a transparent background before GlassEnabled
        ' is set.
        If My.Settings.GlassDesign = True Then
            MetroLabel1.BackColor = Color.Transparent
            MetroLabel2.BackColor = Color.Transparent
            GlassEnabled = True
        End If
        ' SettingsPrepared stays False until every Write call below has succeeded. If one throws
        ' an IOException, the whole block runs again at the next start.
        If My.Settings.SettingsPrepared = False Then
            'TweakUtils-eigenen Zweigschlüssel erzeugen
            Try
                ' Each line reopens Software for writing. CreateSubKey opens an existing key
                ' instead of failing, so repeating this is harmless. A missing key makes
                ' OpenSubKey return Nothing, which ends in the caught NullReferenceException.
                My.Computer.Registry.CurrentUser.OpenSubKey("Software", True).CreateSubKey("Sample Vendor")
                My.Computer.Registry.CurrentUser.OpenSubKey("Software", True).OpenSubKey("Sample Vendor", True).CreateSubKey("TweakUtils")
                My.Computer.Registry.CurrentUser.OpenSubKey("Software", True).OpenSubKey("Sample Vendor", True).OpenSubKey("TweakUtils", True).CreateSubKey("Accounts")
            Catch ex As NullReferenceException
                MessageBox.Show(ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Security.SecurityException
                MessageBox.Show(ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            'Konfigurationsdatei erzeugen
            Try
                ' The settings folder lies beside the program's executable. CreateDirectory does
                ' nothing if the folder already exists.
                Directory.CreateDirectory(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings"))
                ' On a first start the Write calls store whatever the fields hold at this moment,
                ' which become the initial file contents.
                WriteGeneralSettings()
                WriteRepresentationSettings()
                WriteDevicesSettings()
                WriteSecuritySettings()
                WriteWindows8Settings()
                My.Settings.SettingsPrepared = True
                ' These writes are not user changes, so Changed is reset.
                My.Settings.Changed = False
            Catch ioex As IO.IOException
                MessageBox.Show(ioex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' All five readers share one Try. The first one that throws stops the rest, so the later
        ' groups keep their previous field values, and those values are what the controls show
        ' below.
        Try
            ReadGeneralSettings()
            ReadRepresentationSettings()
            ReadDevicesSettings()
            ReadSecuritySettings()
            ReadWindows8Settings()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Setting SwitchState can raise StateChanged, but the handlers return at once while
        ' FirstRun is True, so filling the switches writes nothing.
        If GodMode = True Then
            MetroSwitch15.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch15.SwitchState = UIFramework.SwitchState.Right
        End If
        If BootOptimizing = True Then
            MetroSwitch16.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch16.SwitchState = UIFramework.SwitchState.Right
        End If
        If ConfirmFileDeleteDialog = True Then
            MetroSwitch17.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch17.SwitchState = UIFramework.SwitchState.Right
        End If
        If AutoRebootAfterUpdate = True Then
            MetroSwitch18.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch18.SwitchState = UIFramework.SwitchState.Right
        End If
        If WinX = True Then
            MetroSwitch19.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch19.SwitchState = UIFramework.SwitchState.Right
        End If
        If TaskManager = True Then
            MetroSwitch20.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch20.SwitchState = UIFramework.SwitchState.Right
        End If
        If WebSearchPrompt = True Then
            MetroSwitch21.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch21.SwitchState = UIFramework.SwitchState.Right
        End If
        If AutoRebootAfterCrash = True Then
            MetroSwitch22.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch22.SwitchState = UIFramework.SwitchState.Right
        End If
        If ForceShutdown = True Then
            MetroSwitch23.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch23.SwitchState = UIFramework.SwitchState.Right
        End If
        If ErrorReporting = True Then
            MetroSwitch24.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch24.SwitchState = UIFramework.SwitchState.Right
        End If
        If SimpleFileSharing = True Then
            MetroSwitch25.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch25.SwitchState = UIFramework.SwitchState.Right
        End If
        If KernelInMemory = True Then
            MetroSwitch26.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch26.SwitchState = UIFramework.SwitchState.Right
        End If
        If ClearPageFileAtShutdown = True Then
            MetroSwitch27.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch27.SwitchState = UIFramework.SwitchState.Right
        End If
        If BandwidthLimit = True Then
            MetroSwitch28.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch28.SwitchState = UIFramework.SwitchState.Right
        End If
        If VerboseLogging = True Then
            MetroSwitch29.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch29.SwitchState = UIFramework.SwitchState.Right
        End If
        If ShortcutArrows = True Then
            MetroSwitch1.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch1.SwitchState = UIFramework.SwitchState.Right
        End If
        If PaintDesktopVersion = True Then
            MetroSwitch2.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch2.SwitchState = UIFramework.SwitchState.Right
        End If
        If DisplayTrayItems = True Then
            MetroSwitch3.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch3.SwitchState = UIFramework.SwitchState.Right
        End If
        If AnimateWindow = True Then
            MetroSwitch4.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch4.SwitchState = UIFramework.SwitchState.Right
        End If
        If AeroShake = True Then
            MetroSwitch5.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch5.SwitchState = UIFramework.SwitchState.Right
        End If
        If AeroSnap = True Then
            MetroSwitch6.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch6.SwitchState = UIFramework.SwitchState.Right
        End If
        If NotificationBalloons = True Then
            MetroSwitch7.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch7.SwitchState = UIFramework.SwitchState.Right
        End If
        If DesktopPreview = True Then
            MetroSwitch8.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch8.SwitchState = UIFramework.SwitchState.Right
        End If
        If TaskbarVisible = True Then
            MetroSwitch9.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch9.SwitchState = UIFramework.SwitchState.Right
        End If
        If ExtendedContextMenu = True Then
            MetroSwitch30.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch30.SwitchState = UIFramework.SwitchState.Right
        End If
        If RecycleBinOnComputer = True Then
            MetroSwitch31.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch31.SwitchState = UIFramework.SwitchState.Right
        End If
        ' The ValueChanged handlers stay silent here for the same FirstRun reason.
        NumericUpDown1.Value = BorderWidth
        NumericUpDown2.Value = PaddedBorderWidth
        NumericUpDown3.Value = AeroPeekDelayTime
        ' The text box starts with the wallpaper currently in use, not a value from the settings
        ' files.
        TextBox1.Text = Computer.CurrentWallpaper
        If LowDiskSpaceCheck = True Then
            MetroSwitch10.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch10.SwitchState = UIFramework.SwitchState.Right
        End If
        ' TrackBar.Value outside Minimum to Maximum throws. Changing Value from code does not
        ' raise Scroll, so brightness is not set again here.
        TrackBar1.Value = Monitor.MonitorBrightness
        Label17.Text = Monitor.MonitorBrightness
        ' TrackBar2 and Label18 always start at the fixed value 10, read from nothing.
        TrackBar2.Value = 10
        Label18.Text = 10
        ' CMDAccess must be a valid item index (-1 to Count - 1), otherwise setting SelectedIndex
        ' throws.
        ComboBox1.SelectedIndex = CMDAccess
        If Firewall = True Then
            MetroSwitch13.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch13.SwitchState = UIFramework.SwitchState.Right
        End If
        If UserAccountControl = True Then
            MetroSwitch14.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch14.SwitchState = UIFramework.SwitchState.Right
        End If
        If LockScreen = True Then
            MetroSwitch32.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch32.SwitchState = UIFramework.SwitchState.Right
        End If
        If Charmbar = True Then
            MetroSwitch33.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch33.SwitchState = UIFramework.SwitchState.Right
        End If
        If HotCorners = True Then
            MetroSwitch34.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch34.SwitchState = UIFramework.SwitchState.Right
        End If
        If SkipMetroStartScreen = True Then
            MetroSwitch35.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch35.SwitchState = UIFramework.SwitchState.Right
        End If
        If UninstallFromStart = True Then
            MetroSwitch36.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch36.SwitchState = UIFramework.SwitchState.Right
        End If
        If ChangeStartScreenBackground = True Then
            MetroSwitch37.SwitchState = UIFramework.SwitchState.Left
        Else
            MetroSwitch37.SwitchState = UIFramework.SwitchState.Right
        End If
        ComboBox3.SelectedIndex = 0
        ' The version test is a substring test: any name with an 8 in it keeps the six Windows 8
        ' switches and disables TextBox2 and MetroButton14, 6 and 7. Any other name does the
        ' reverse. The ElseIf is the exact complement, so one branch always runs.
        If Operating_System.Name.Contains("8") Then
            TextBox2.Enabled = False
            MetroButton14.Enabled = False
            MetroButton6.Enabled = False
            MetroButton7.Enabled = False
        ElseIf Operating_System.Name.Contains("8") = False Then
            MetroSwitch32.Enabled = False
            MetroSwitch33.Enabled = False
            MetroSwitch34.Enabled = False
            MetroSwitch35.Enabled = False
            MetroSwitch36.Enabled = False
            MetroSwitch37.Enabled = False
        End If
        ' The overview fields are filled before the update check starts.
        ShowOverview()
        CheckForUpdate()
        MetroCheck1.Checked = My.Settings.Autostart
        MetroCheck2.Checked = My.Settings.GlassDesign
        MetroCheck3.Checked = My.Settings.InControlPanel
        ' Setting the check boxes above may have raised their handlers, so Changed is reset once
        ' more before FirstRun opens the handlers to real user changes.
        My.Settings.Changed = False
        FirstRun = False
    End Sub
    ''' <summary>
    ''' The overview tab (TextBox4-10); filled at start and again by MetroButton9.
    ''' </summary>
    Private Sub ShowOverview()
        ' Each text box takes its value straight from the info objects; nothing is cached.
        TextBox4.Text = Operating_System.Name
        TextBox5.Text = Computer.Name
        TextBox6.Text = Processor.Name
        ' RAM is shown in whole megabytes with a unit appended. For example, a value of 8192
        ' becomes "8192 MB".
        TextBox7.Text = Ram.PhysicalRAM(Windows.InfoType.Megabyte) & " MB"
        TextBox8.Text = User.Name
        TextBox9.Text = Graphic.Resolution
        ' Only a yes/no connection state is shown, chosen from the two fixed texts.
        If Network.ConnectedToInternet Then
            TextBox10.Text = "Verbindung hergestellt"
        Else
            TextBox10.Text = "Verbindung nicht hergestellt"
        End If
    End Sub
    ''' <summary>
    ''' Pattern for every switch handler down to MetroSwitch31: ignore while FirstRun is True; Left
    ''' sets RepresentationSettings and the field to True, Right sets both to False; then mark
    ''' Changed and rewrite the representation file so it matches the fields. A state that is
    ''' neither Left nor Right changes no value but still marks Changed and writes the file.
    ''' </summary>
    Private Sub MetroSwitch1_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch1.StateChanged
        If FirstRun = False Then
            If MetroSwitch1.SwitchState = UIFramework.SwitchState.Left Then
                RepresentationSettings.ShortcutArrows = True
                ShortcutArrows = True
            ElseIf MetroSwitch1.SwitchState = UIFramework.SwitchState.Right Then
                RepresentationSettings.ShortcutArrows = False
                ShortcutArrows = False
            End If
            My.Settings.Changed = True
            WriteRepresentationSettings()
        End If
    End Sub
    ''' <summary>
    ''' MetroSwitch2 drives PaintDesktopVersion.
    ''' </summary>
    Private Sub MetroSwitch2_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch2.StateChanged
        If FirstRun = False Then
            If MetroSwitch2.SwitchState = UIFramework.SwitchState.Left Then
                RepresentationSettings.PaintDesktopVersion = True
                PaintDesktopVersion = True
            ElseIf MetroSwitch2.SwitchState = UIFramework.SwitchState.Right Then
                RepresentationSettings.PaintDesktopVersion = False
                PaintDesktopVersion = False
            End If
            My.Settings.Changed = True
            WriteRepresentationSettings()
        End If
    End Sub
    ''' <summary>
    ''' MetroSwitch3 drives DisplayTrayItems.
    ''' </summary>
    Private Sub MetroSwitch3_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch3.StateChanged
        If FirstRun = False Then
            If MetroSwitch3.SwitchState = UIFramework.SwitchState.Left Then
                RepresentationSettings.DisplayTrayItems = True
                DisplayTrayItems = True
            ElseIf MetroSwitch3.SwitchState = UIFramework.SwitchState.Right Then
                RepresentationSettings.DisplayTrayItems = False
                DisplayTrayItems = False
            End If
            My.Settings.Changed = True
            WriteRepresentationSettings()
        End If
    End Sub
    ''' <summary>
    ''' MetroSwitch4 drives AnimateWindow.
    ''' </summary>
    Private Sub MetroSwitch4_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch4.StateChanged
        If FirstRun = False Then
            If MetroSwitch4.SwitchState = UIFramework.SwitchState.Left Then
                RepresentationSettings.AnimateWindow = True
                AnimateWindow = True
            ElseIf MetroSwitch4.SwitchState = UIFramework.SwitchState.Right Then
                RepresentationSettings.AnimateWindow = False
                AnimateWindow = False
            End If
            My.Settings.Changed = True
            WriteRepresentationSettings()
        End If
    End Sub
    ''' <summary>
    ''' MetroSwitch5 drives AeroShake.
    ''' </summary>
    Private Sub MetroSwitch5_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch5.StateChanged
        If FirstRun = False Then
            If MetroSwitch5.SwitchState = UIFramework.SwitchState.Left Then
                RepresentationSettings.AeroShake = True
                AeroShake = True
            ElseIf MetroSwitch5.SwitchState = UIFramework.SwitchState.Right Then
                RepresentationSettings.AeroShake = False
                AeroShake = False
            End If
            My.Settings.Changed = True
            WriteRepresentationSettings()
        End If
    End Sub
    ''' <summary>
    ''' MetroSwitch6 drives AeroSnap.
    ''' </summary>
    Private Sub MetroSwitch6_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch6.StateChanged
        If FirstRun = False Then
            If MetroSwitch6.SwitchState = UIFramework.SwitchState.Left Then
                RepresentationSettings.AeroSnap = True
                AeroSnap = True
            ElseIf MetroSwitch6.SwitchState = UIFramework.SwitchState.Right Then
                RepresentationSettings.AeroSnap = False
                AeroSnap = False
            End If
            My.Settings.Changed = True
            WriteRepresentationSettings()
        End If
    End Sub
    ''' <summary>
    ''' MetroSwitch7 drives NotificationBalloons.
    ''' </summary>
    Private Sub MetroSwitch7_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch7.StateChanged
        If FirstRun = False Then
            If MetroSwitch7.SwitchState = UIFramework.SwitchState.Left Then
                RepresentationSettings.NotificationBalloons = True
                NotificationBalloons = True
            ElseIf MetroSwitch7.SwitchState = UIFramework.SwitchState.Right Then
                RepresentationSettings.NotificationBalloons = False
                NotificationBalloons = False
            End If
            My.Settings.Changed = True
            WriteRepresentationSettings()
        End If
    End Sub
    ''' <summary>
    ''' MetroSwitch8 drives DesktopPreview.
    ''' </summary>
    Private Sub MetroSwitch8_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch8.StateChanged
        If FirstRun = False Then
            If MetroSwitch8.SwitchState = UIFramework.SwitchState.Left Then
                RepresentationSettings.DesktopPreview = True
                DesktopPreview = True
            ElseIf MetroSwitch8.SwitchState = UIFramework.SwitchState.Right Then
                RepresentationSettings.DesktopPreview = False
                DesktopPreview = False
            End If
            My.Settings.Changed = True
            WriteRepresentationSettings()
        End If
    End Sub
    ''' <summary>
    ''' MetroSwitch9 drives TaskbarVisible.
    ''' </summary>
    Private Sub MetroSwitch9_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch9.StateChanged
        If FirstRun = False Then
            If MetroSwitch9.SwitchState = UIFramework.SwitchState.Left Then
                RepresentationSettings.TaskbarVisible = True
                TaskbarVisible = True
            ElseIf MetroSwitch9.SwitchState = UIFramework.SwitchState.Right Then
                RepresentationSettings.TaskbarVisible = False
                TaskbarVisible = False
            End If
            My.Settings.Changed = True
            WriteRepresentationSettings()
        End If
    End Sub
    ''' <summary>
    ''' MetroSwitch30 and MetroSwitch31 also belong to the representation group despite their
    ''' numbers, so they write the same file as switches 1 to 9.
    ''' </summary>
    Private Sub MetroSwitch30_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch30.StateChanged
        If FirstRun = False Then
            If MetroSwitch30.SwitchState = UIFramework.SwitchState.Left Then
                RepresentationSettings.ExtendedContextMenu = True
                ExtendedContextMenu = True
            ElseIf MetroSwitch30.SwitchState = UIFramework.SwitchState.Right Then
                RepresentationSettings.ExtendedContextMenu = False
                ExtendedContextMenu = False
            End If
            My.Settings.Changed = True
            WriteRepresentationSettings()
        End If
    End Sub
    ''' <summary>
    ''' MetroSwitch31 drives RecycleBinOnComputer.
    ''' </summary>
    Private Sub MetroSwitch31_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch31.StateChanged
        If FirstRun = False Then
            If MetroSwitch31.SwitchState = UIFramework.SwitchState.Left Then
                RepresentationSettings.RecycleBinOnComputer = True
                RecycleBinOnComputer = True
            ElseIf MetroSwitch31.SwitchState = UIFramework.SwitchState.Right Then
                RepresentationSettings.RecycleBinOnComputer = False
                RecycleBinOnComputer = False
            End If
            My.Settings.Changed = True
            WriteRepresentationSettings()
        End If
    End Sub
    ''' <summary>
    ''' CInt rounds the Decimal half to even, so 2.5 gives 2 and 3.5 gives 4. WindowBorders is
    ''' updated before it is handed on, and BorderWidth takes the same number, so the field and the
    ''' structure agree.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        If FirstRun = False Then
            WindowBorders.BorderWidth = CInt(NumericUpDown1.Value)
            RepresentationSettings.WindowBorders = WindowBorders
            BorderWidth = CInt(NumericUpDown1.Value)
            My.Settings.Changed = True
            WriteRepresentationSettings()
        End If
    End Sub
    ''' <summary>
    ''' Same steps as NumericUpDown1, but only PaddedBorderWidth changes; BorderWidth inside
    ''' WindowBorders is passed on unchanged.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        If FirstRun = False Then
            WindowBorders.PaddedBorderWidth = CInt(NumericUpDown2.Value)
            RepresentationSettings.WindowBorders = WindowBorders
            PaddedBorderWidth = CInt(NumericUpDown2.Value)
            My.Settings.Changed = True
            WriteRepresentationSettings()
        End If
    End Sub
    ''' <summary>
    ''' The delay has no structure of its own, so the rounded value goes straight to
    ''' RepresentationSettings and to the field.
    ''' </summary>
    Private Sub NumericUpDown3_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDown3.ValueChanged
        If FirstRun = False Then
            RepresentationSettings.AeroPeekDelayTime = CInt(NumericUpDown3.Value)
            AeroPeekDelayTime = CInt(NumericUpDown3.Value)
            My.Settings.Changed = True
            WriteRepresentationSettings()
        End If
    End Sub
    ''' <summary>
    ''' The chosen path goes into RepresentationSettings, which makes it the desktop background at
    ''' once (Control Panel\Desktop Wallpaper), and into the text box; the next start reads it back
    ''' from there (Computer.CurrentWallpaper).
    ''' </summary>
    Private Sub MetroButton1_Click(sender As Object, e As System.EventArgs) Handles MetroButton1.Click
        Dim ofd As New OpenFileDialog
        ' Three filter entries. The dialog starts on the first, JPG, because FilterIndex defaults
        ' to 1.
        ofd.Filter = "JPG (*.jpg, *.jpeg)|*.jpg;*.jpeg|Portable Network Graphics (*.png)|*.png|Bitmap (*.bmp)|*.bmp"
        ' On Cancel neither the text box nor the wallpaper changes.
        If ofd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            TextBox1.Text = ofd.FileName
            ' Unlike the switch handlers, this neither sets My.Settings.Changed nor rewrites a
            ' settings file.
            RepresentationSettings.Wallpaper = ofd.FileName
        End If
    End Sub
    ''' <summary>
    ''' Scroll is raised only by user input from mouse or keyboard, which is why this handler needs
    ''' no FirstRun check. Each step applies the brightness at once and stores it in no settings
    ''' file.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As Object, e As System.EventArgs) Handles TrackBar1.Scroll
        Monitor.MonitorBrightness = TrackBar1.Value
        ' Label17 always shows the same number that was just applied.
        Label17.Text = TrackBar1.Value
    End Sub
End Class
End Namespace
