Imports Microsoft.Win32

Namespace TweakUtils
Partial Public Class Form1
    Inherits UIFramework.Form

#Region "Über-Menü"
    Private Sub MetroButton10_Click(sender As System.Object, e As System.EventArgs) Handles MetroButton10.Click
        CheckForUpdate()
    End Sub
    ''' <summary>
    ''' Fetches the version file ("Version%Adresse") on a worker thread, as the Updater does, and keeps the
    ''' address in My.Settings.UpdateURL, where Form11 downloads from. A version other than this program's
    ''' opens Form11. During the start (FirstRun) a failed lookup and an up-to-date version stay silent; from
    ''' the button they are reported.
    ''' </summary>
    Sub CheckForUpdate()
        Dim Reported As Boolean = Not FirstRun
        Dim UpdateThread As New Threading.Thread(
            Sub()
                Dim CurrentVersion As String = FileVersionInfo.GetVersionInfo(GetType(Form1).Assembly.Location).FileVersion
                Dim NewVersion As String
                Try
                    Dim client As New System.Net.WebClient
                    Dim info() As String = System.Text.RegularExpressions.Regex.Split(client.DownloadString(New Uri("http://updates.example/documents/tweakutils_version.txt")), "%")
                    NewVersion = info(0).Trim
                    My.Settings.UpdateURL = info(1).Trim
                Catch ex As Exception When TypeOf ex Is System.Net.WebException OrElse TypeOf ex Is IndexOutOfRangeException
                    If Reported Then ShowUpdateResult(Sub() MessageBox.Show("Die Suche nach Updates ist fehlgeschlagen: " & ex.Message, "Update", MessageBoxButtons.OK, MessageBoxIcon.Error))
                    Return
                End Try
                If CurrentVersion <> NewVersion Then
                    ShowUpdateResult(Sub() Form11.Show())
                ElseIf Reported Then
                    ShowUpdateResult(Sub() MessageBox.Show("TweakUtils ist auf dem neuesten Stand (Version " & CurrentVersion & ").", "Kein Update verfügbar", MessageBoxButtons.OK, MessageBoxIcon.Information))
                End If
            End Sub)
        UpdateThread.IsBackground = True
        UpdateThread.Start()
    End Sub
    ''' <summary>
    ''' Runs the result on the UI thread, unless the window has been closed in the meantime.
    ''' </summary>
    Private Sub ShowUpdateResult(result As Action)
        Try
            If Not IsDisposed Then BeginInvoke(result)
        Catch ex As InvalidOperationException
        End Try
    End Sub
#End Region

#Region "Allgemines"
    Sub ReadGeneralSettings()
        ' ReadAllLines throws if the settings folder or file is missing, and nothing here creates
        ' a default file.
        Dim readgeneral = System.IO.File.ReadAllLines(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "general.sf"))
        For Each line In readgeneral
            ' Each line is expected as "Key:Value". Keys are found with a case-sensitive Contains
            ' and the first matching branch wins, so a new key must not contain the name of an
            ' earlier key. Lines that match no key are skipped, and a key missing from the file
            ' leaves its field unchanged.
            If line.Contains("GodMode") Then
                ' Split cuts at every colon and only the second part is used, so "GodMode:True"
                ' gives "True". A matching line with no colon makes index 1 throw. The text is
                ' converted to the field's type on assignment, so a value that does not convert to
                ' that type throws as well.
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                GodMode = linesplit(1)
                Continue For
            ElseIf line.Contains("BootOptimizing") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                BootOptimizing = linesplit(1)
                Continue For
            ElseIf line.Contains("ConfirmFileDeleteDialog") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                ConfirmFileDeleteDialog = linesplit(1)
                Continue For
            ElseIf line.Contains("AutoRebootAfterUpdate") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                AutoRebootAfterUpdate = linesplit(1)
                Continue For
            ElseIf line.Contains("WinX") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                WinX = linesplit(1)
                Continue For
            ElseIf line.Contains("TaskManager") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                TaskManager = linesplit(1)
                Continue For
            ElseIf line.Contains("WebSearchPrompt") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                WebSearchPrompt = linesplit(1)
                Continue For
            ElseIf line.Contains("AutoRebootAfterCrash") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                AutoRebootAfterCrash = linesplit(1)
                Continue For
            ElseIf line.Contains("ForceShutdown") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                ForceShutdown = linesplit(1)
                Continue For
            ElseIf line.Contains("ErrorReporting") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                ErrorReporting = linesplit(1)
                Continue For
            ElseIf line.Contains("SimpleFileSharing") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                SimpleFileSharing = linesplit(1)
                Continue For
            ElseIf line.Contains("KernelInMemory") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                KernelInMemory = linesplit(1)
                Continue For
            ElseIf line.Contains("ClearPageFileAtShutdown") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                ClearPageFileAtShutdown = linesplit(1)
                Continue For
            ElseIf line.Contains("BandwidthLimit") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                BandwidthLimit = linesplit(1)
                Continue For
            ElseIf line.Contains("VerboseLogging") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                VerboseLogging = linesplit(1)
                Continue For
            End If
        Next
    End Sub
    Sub WriteGeneralSettings()
        If IO.File.Exists(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "general.sf")) Then
            IO.File.Delete(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "general.sf"))
        End If
        ' Writes one "Key:Value" line per field in the format ReadGeneralSettings parses.
        ' Boolean.ToString gives "True" or "False", which convert back to the same values when
        ' read. The settings folder must already exist, or the StreamWriter constructor throws.
        Dim writer As New System.IO.StreamWriter(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "general.sf"))
        With writer
            .WriteLine("GodMode:" + GodMode.ToString)
            .WriteLine("BootOptimizing:" + BootOptimizing.ToString)
            .WriteLine("ConfirmFileDeleteDialog:" + ConfirmFileDeleteDialog.ToString)
            .WriteLine("AutoRebootAfterUpdate:" + AutoRebootAfterUpdate.ToString)
            .WriteLine("WinX:" + WinX.ToString)
            .WriteLine("TaskManager:" + TaskManager.ToString)
            .WriteLine("WebSearchPrompt:" + WebSearchPrompt.ToString)
            .WriteLine("AutoRebootAfterCrash:" + AutoRebootAfterCrash.ToString)
            .WriteLine("ForceShutdown:" + ForceShutdown.ToString)
            .WriteLine("ErrorReporting:" + ErrorReporting.ToString)
            .WriteLine("SimpleFileSharing:" + SimpleFileSharing.ToString)
            .WriteLine("KernelInMemory:" + KernelInMemory.ToString)
            .WriteLine("ClearPageFileAtShutdown:" + ClearPageFileAtShutdown.ToString)
            .WriteLine("BandwidthLimit:" + BandwidthLimit.ToString)
            .WriteLine("VerboseLogging:" + VerboseLogging.ToString)
            .Flush()
            .Close()
        End With
    End Sub
    Private Sub MetroButton5_Click(sender As System.Object, e As System.EventArgs) Handles MetroButton5.Click
        ' Each default is set twice: on GeneralSettings, and on the form field that
        ' WriteGeneralSettings writes from. Both must be set before the write, or the file keeps
        ' the old value.
        GeneralSettings.GodMode = False
        GodMode = False
        GeneralSettings.BootOptimizing = False
        BootOptimizing = False
        GeneralSettings.ConfirmFileDeleteDialog = False
        ConfirmFileDeleteDialog = False
        GeneralSettings.AutoRebootAfterUpdate = True
        AutoRebootAfterUpdate = True
        GeneralSettings.WinX = True
        WinX = True
        GeneralSettings.TaskManager = True
        TaskManager = True
        GeneralSettings.WebSearchPrompt = True
        WebSearchPrompt = True
        GeneralSettings.AutoRebootAfterCrash = True
        AutoRebootAfterCrash = True
        GeneralSettings.ForceShutdown = False
        ForceShutdown = False
        GeneralSettings.ErrorReporting = True
        ErrorReporting = True
        GeneralSettings.SimpleFileSharing = True
        SimpleFileSharing = True
        GeneralSettings.KernelInMemory = False
        KernelInMemory = False
        GeneralSettings.ClearPageFileAtShutdown = False
        ClearPageFileAtShutdown = False
        GeneralSettings.BandwidthLimit = True
        BandwidthLimit = True
        GeneralSettings.VerboseLogging = False
        VerboseLogging = False
        My.Settings.Changed = True
        WriteGeneralSettings()
        MessageBox.Show("Der Standardeinstellungen wurden erfolgreich wiederhergestellt.", "Erfolg", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Sub MetroSwitch15_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch15.StateChanged
        If FirstRun = False Then
            If MetroSwitch15.SwitchState = UIFramework.SwitchState.Left Then
                GeneralSettings.GodMode = True
                GodMode = True
            ElseIf MetroSwitch15.SwitchState = UIFramework.SwitchState.Right Then
                GeneralSettings.GodMode = False
                GodMode = False
            End If
            My.Settings.Changed = True
            WriteGeneralSettings()
        End If
    End Sub
    Private Sub MetroSwitch16_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch16.StateChanged
        If FirstRun = False Then
            If MetroSwitch16.SwitchState = UIFramework.SwitchState.Left Then
                GeneralSettings.BootOptimizing = True
                BootOptimizing = True
            ElseIf MetroSwitch16.SwitchState = UIFramework.SwitchState.Right Then
                GeneralSettings.BootOptimizing = False
                BootOptimizing = False
            End If
            My.Settings.Changed = True
            WriteGeneralSettings()
        End If
    End Sub
    Private Sub MetroSwitch17_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch17.StateChanged
        If FirstRun = False Then
            If MetroSwitch17.SwitchState = UIFramework.SwitchState.Left Then
                GeneralSettings.ConfirmFileDeleteDialog = True
                ConfirmFileDeleteDialog = True
            ElseIf MetroSwitch17.SwitchState = UIFramework.SwitchState.Right Then
                GeneralSettings.ConfirmFileDeleteDialog = False
                ConfirmFileDeleteDialog = False
            End If
            My.Settings.Changed = True
            WriteGeneralSettings()
        End If
    End Sub
    Private Sub MetroSwitch18_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch18.StateChanged
        If FirstRun = False Then
            If MetroSwitch18.SwitchState = UIFramework.SwitchState.Left Then
                GeneralSettings.AutoRebootAfterUpdate = True
                AutoRebootAfterUpdate = True
            ElseIf MetroSwitch18.SwitchState = UIFramework.SwitchState.Right Then
                GeneralSettings.AutoRebootAfterUpdate = False
                AutoRebootAfterUpdate = False
            End If
            My.Settings.Changed = True
            WriteGeneralSettings()
        End If
    End Sub
    Private Sub MetroSwitch19_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch19.StateChanged
        If FirstRun = False Then
            If MetroSwitch19.SwitchState = UIFramework.SwitchState.Left Then
                GeneralSettings.WinX = True
                WinX = True
            ElseIf MetroSwitch19.SwitchState = UIFramework.SwitchState.Right Then
                GeneralSettings.WinX = False
                WinX = False
            End If
            My.Settings.Changed = True
            WriteGeneralSettings()
        End If
    End Sub
    Private Sub MetroSwitch20_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch20.StateChanged
        If FirstRun = False Then
            If MetroSwitch20.SwitchState = UIFramework.SwitchState.Left Then
                GeneralSettings.TaskManager = True
                TaskManager = True
            ElseIf MetroSwitch20.SwitchState = UIFramework.SwitchState.Right Then
                GeneralSettings.TaskManager = False
                TaskManager = False
            End If
            My.Settings.Changed = True
            WriteGeneralSettings()
        End If
    End Sub
    Private Sub MetroSwitch21_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch21.StateChanged
        If FirstRun = False Then
            If MetroSwitch21.SwitchState = UIFramework.SwitchState.Left Then
                GeneralSettings.WebSearchPrompt = True
                WebSearchPrompt = True
            ElseIf MetroSwitch21.SwitchState = UIFramework.SwitchState.Right Then
                GeneralSettings.WebSearchPrompt = False
                WebSearchPrompt = False
            End If
            My.Settings.Changed = True
            WriteGeneralSettings()
        End If
    End Sub
    Private Sub MetroSwitch22_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch22.StateChanged
        If FirstRun = False Then
            If MetroSwitch22.SwitchState = UIFramework.SwitchState.Left Then
                GeneralSettings.AutoRebootAfterCrash = True
                AutoRebootAfterCrash = True
            ElseIf MetroSwitch22.SwitchState = UIFramework.SwitchState.Right Then
                GeneralSettings.AutoRebootAfterCrash = False
                AutoRebootAfterCrash = False
            End If
            My.Settings.Changed = True
            WriteGeneralSettings()
        End If
    End Sub
    Private Sub MetroSwitch23_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch23.StateChanged
        If FirstRun = False Then
            If MetroSwitch23.SwitchState = UIFramework.SwitchState.Left Then
                GeneralSettings.ForceShutdown = True
                ForceShutdown = True
            ElseIf MetroSwitch23.SwitchState = UIFramework.SwitchState.Right Then
                GeneralSettings.ForceShutdown = False
                ForceShutdown = False
            End If
            My.Settings.Changed = True
            WriteGeneralSettings()
        End If
    End Sub
    Private Sub MetroSwitch24_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch24.StateChanged
        If FirstRun = False Then
            If MetroSwitch24.SwitchState = UIFramework.SwitchState.Left Then
                GeneralSettings.ErrorReporting = True
                ErrorReporting = True
            ElseIf MetroSwitch24.SwitchState = UIFramework.SwitchState.Right Then
                GeneralSettings.ErrorReporting = False
                ErrorReporting = False
            End If
            My.Settings.Changed = True
            WriteGeneralSettings()
        End If
    End Sub
    Private Sub MetroSwitch25_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch25.StateChanged
        If FirstRun = False Then
            If MetroSwitch25.SwitchState = UIFramework.SwitchState.Left Then
                GeneralSettings.SimpleFileSharing = True
                SimpleFileSharing = True
            ElseIf MetroSwitch25.SwitchState = UIFramework.SwitchState.Right Then
                GeneralSettings.SimpleFileSharing = False
                SimpleFileSharing = False
            End If
            My.Settings.Changed = True
            WriteGeneralSettings()
        End If
    End Sub
    Private Sub MetroSwitch26_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch26.StateChanged
        If FirstRun = False Then
            If MetroSwitch26.SwitchState = UIFramework.SwitchState.Left Then
                GeneralSettings.KernelInMemory = True
                KernelInMemory = True
            ElseIf MetroSwitch26.SwitchState = UIFramework.SwitchState.Right Then
                GeneralSettings.KernelInMemory = False
                KernelInMemory = False
            End If
            My.Settings.Changed = True
            WriteGeneralSettings()
        End If
    End Sub
    Private Sub MetroSwitch27_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch27.StateChanged
        If FirstRun = False Then
            If MetroSwitch27.SwitchState = UIFramework.SwitchState.Left Then
                GeneralSettings.ClearPageFileAtShutdown = True
                ClearPageFileAtShutdown = True
            ElseIf MetroSwitch27.SwitchState = UIFramework.SwitchState.Right Then
                GeneralSettings.ClearPageFileAtShutdown = False
                ClearPageFileAtShutdown = False
            End If
            My.Settings.Changed = True
            WriteGeneralSettings()
        End If
    End Sub
    Private Sub MetroSwitch28_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch28.StateChanged
        If FirstRun = False Then
            If MetroSwitch28.SwitchState = UIFramework.SwitchState.Left Then
                GeneralSettings.BandwidthLimit = True
                BandwidthLimit = True
            ElseIf MetroSwitch28.SwitchState = UIFramework.SwitchState.Right Then
                GeneralSettings.BandwidthLimit = False
                BandwidthLimit = False
            End If
            My.Settings.Changed = True
            WriteGeneralSettings()
        End If
    End Sub
    Private Sub MetroSwitch29_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch29.StateChanged
        If FirstRun = False Then
            If MetroSwitch29.SwitchState = UIFramework.SwitchState.Left Then
                GeneralSettings.VerboseLogging = True
                VerboseLogging = True
            ElseIf MetroSwitch29.SwitchState = UIFramework.SwitchState.Right Then
                GeneralSettings.VerboseLogging = False
                VerboseLogging = False
            End If
            My.Settings.Changed = True
            WriteGeneralSettings()
        End If
    End Sub
#End Region

#Region "Darstellung"
    Sub ReadRepresentationSettings()
        Dim readrepresentation = System.IO.File.ReadAllLines(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "representation.sf"))
        For Each line In readrepresentation
            ' The underscore in "Border_Width" keeps this branch from also matching the
            ' "PaddedBorderWidth" line, which contains "BorderWidth". The key must stay the same
            ' as the one WriteRepresentationSettings writes.
            If line.Contains("Border_Width") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                BorderWidth = linesplit(1)
                ' WindowBorders keeps both widths, so that NumericUpDown1/2 change one and send the
                ' other as stored.
                WindowBorders.BorderWidth = BorderWidth
                Continue For
            ElseIf line.Contains("PaddedBorderWidth") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                PaddedBorderWidth = linesplit(1)
                WindowBorders.PaddedBorderWidth = PaddedBorderWidth
                Continue For
            ElseIf line.Contains("AeroPeekDelayTime") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                AeroPeekDelayTime = linesplit(1)
                Continue For
            ElseIf line.Contains("ShortcutArrows") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                ShortcutArrows = linesplit(1)
                Continue For
            ElseIf line.Contains("PaintDesktopVersion") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                PaintDesktopVersion = linesplit(1)
                Continue For
            ElseIf line.Contains("DisplayTrayItems") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                DisplayTrayItems = linesplit(1)
                Continue For
            ElseIf line.Contains("AnimateWindow") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                AnimateWindow = linesplit(1)
                Continue For
            ElseIf line.Contains("AeroShake") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                AeroShake = linesplit(1)
                Continue For
            ElseIf line.Contains("AeroSnap") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                AeroSnap = linesplit(1)
                Continue For
            ElseIf line.Contains("NotificationBalloons") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                NotificationBalloons = linesplit(1)
                Continue For
            ElseIf line.Contains("DesktopPreview") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                DesktopPreview = linesplit(1)
                Continue For
            ElseIf line.Contains("TaskbarVisible") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                TaskbarVisible = linesplit(1)
                Continue For
            ElseIf line.Contains("ExtendedContextMenu") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                ExtendedContextMenu = linesplit(1)
                Continue For
            ElseIf line.Contains("RecycleBinOnComputer") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                RecycleBinOnComputer = linesplit(1)
                Continue For
            End If
        Next
    End Sub
    Sub WriteRepresentationSettings()
        If IO.File.Exists(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "representation.sf")) Then
            IO.File.Delete(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "representation.sf"))
        End If
        ' Line order does not matter to ReadRepresentationSettings, because it matches by key.
        ' Each key written here must be exactly the text it searches for, including
        ' "Border_Width".
        Dim writer As New System.IO.StreamWriter(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "representation.sf"))
        With writer
            .WriteLine("Border_Width:" + BorderWidth.ToString)
            .WriteLine("PaddedBorderWidth:" + PaddedBorderWidth.ToString)
            .WriteLine("AeroPeekDelayTime:" + AeroPeekDelayTime.ToString)
            .WriteLine("ShortcutArrows:" + ShortcutArrows.ToString)
            .WriteLine("PaintDesktopVersion:" + PaintDesktopVersion.ToString)
            .WriteLine("DisplayTrayItems:" + DisplayTrayItems.ToString)
            .WriteLine("AnimateWindow:" + AnimateWindow.ToString)
            .WriteLine("AeroShake:" + AeroShake.ToString)
            .WriteLine("AeroSnap:" + AeroSnap.ToString)
            .WriteLine("NotificationBalloons:" + NotificationBalloons.ToString)
            .WriteLine("DesktopPreview:" + DesktopPreview.ToString)
            .WriteLine("TaskbarVisible:" + TaskbarVisible.ToString)
            .WriteLine("ExtendedContextMenu:" + ExtendedContextMenu.ToString)
            .WriteLine("RecycleBinOnComputer:" + RecycleBinOnComputer.ToString)
            .Flush()
            .Close()
        End With
    End Sub
    Private Sub MetroButton2_Click(sender As System.Object, e As System.EventArgs) Handles MetroButton2.Click
        ' Windows.WindowBorder is a value type here, since its fields are set without New. Both
        ' widths are filled in before it is assigned to WindowBorders. The form fields get the
        ' same values because WriteRepresentationSettings saves the fields, not WindowBorders.
        Dim borders As Windows.WindowBorder
        borders.BorderWidth = -60
        BorderWidth = -60
        borders.PaddedBorderWidth = -15
        PaddedBorderWidth = -15
        RepresentationSettings.WindowBorders = borders
        WindowBorders = borders
        RepresentationSettings.AeroPeekDelayTime = 500
        AeroPeekDelayTime = 500
        RepresentationSettings.ShortcutArrows = True
        ShortcutArrows = True
        RepresentationSettings.PaintDesktopVersion = False
        PaintDesktopVersion = False
        RepresentationSettings.DisplayTrayItems = True
        DisplayTrayItems = True
        RepresentationSettings.AnimateWindow = True
        AnimateWindow = True
        RepresentationSettings.AeroShake = True
        AeroShake = True
        RepresentationSettings.AeroSnap = True
        AeroSnap = True
        RepresentationSettings.NotificationBalloons = True
        NotificationBalloons = True
        RepresentationSettings.DesktopPreview = True
        DesktopPreview = True
        RepresentationSettings.TaskbarVisible = True
        TaskbarVisible = True
        RepresentationSettings.ExtendedContextMenu = False
        ExtendedContextMenu = False
        RepresentationSettings.RecycleBinOnComputer = False
        RecycleBinOnComputer = False
        My.Settings.Changed = True
        WriteRepresentationSettings()
        MessageBox.Show("Der Standardeinstellungen wurden erfolgreich wiederhergestellt.", "Erfolg", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region

#Region "Geräte"
    Sub ReadDevicesSettings()
        Dim readdevices = System.IO.File.ReadAllLines(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "devices.sf"))
        For Each line In readdevices
            If line.Contains("LowDiskSpaceCheck") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                LowDiskSpaceCheck = linesplit(1)
                Continue For
            End If
        Next
    End Sub
    Sub WriteDevicesSettings()
        If IO.File.Exists(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "devices.sf")) Then
            IO.File.Delete(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "devices.sf"))
        End If
        Dim writer As New System.IO.StreamWriter(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "devices.sf"))
        With writer
            .WriteLine("LowDiskSpaceCheck:" + LowDiskSpaceCheck.ToString)
            .Flush()
            .Close()
        End With
    End Sub
    Private Sub MetroButton3_Click(sender As System.Object, e As System.EventArgs) Handles MetroButton3.Click
        ComboBox3.SelectedIndex = 0
        DevicesSettings.LowDiskSpaceCheck = True
        LowDiskSpaceCheck = True
        My.Settings.Changed = True
        WriteDevicesSettings()
        MessageBox.Show("Der Standardeinstellungen wurden erfolgreich wiederhergestellt.", "Erfolg", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Sub MetroSwitch10_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch10.StateChanged
        If FirstRun = False Then
            If MetroSwitch10.SwitchState = UIFramework.SwitchState.Left Then
                DevicesSettings.LowDiskSpaceCheck = True
                LowDiskSpaceCheck = True
            ElseIf MetroSwitch10.SwitchState = UIFramework.SwitchState.Right Then
                DevicesSettings.LowDiskSpaceCheck = False
                LowDiskSpaceCheck = False
            End If
            My.Settings.Changed = True
            WriteDevicesSettings()
        End If
    End Sub
    ''' <summary>
    ''' The items are in the order of Windows.Settings.DisplayOrientation (Querformat, Hochformat, Querformat
    ''' (gedreht), Hochformat (gedreht)), so the index is the orientation. It is applied at once and not stored;
    ''' Load and the reset choose Querformat.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        If FirstRun = False Then
            Monitor.MonitorOrientation = CType(ComboBox3.SelectedIndex, Windows.Settings.DisplayOrientation)
        End If
    End Sub
    ''' <summary>
    ''' "Monitor ausschalten": Ein switches the monitor off, Aus on again. Like the sliders, it is not stored.
    ''' </summary>
    Private Sub MetroSwitch11_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch11.StateChanged
        If FirstRun = False Then
            If MetroSwitch11.SwitchState = UIFramework.SwitchState.Left Then
                Monitor.MonitorPower = False
            ElseIf MetroSwitch11.SwitchState = UIFramework.SwitchState.Right Then
                Monitor.MonitorPower = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' "Schublade des CD-/DVD-Laufwerks öffnen": Ein opens the tray, Aus closes it. It is not stored.
    ''' </summary>
    Private Sub MetroSwitch12_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch12.StateChanged
        If FirstRun = False Then
            If MetroSwitch12.SwitchState = UIFramework.SwitchState.Left Then
                DiscTray.TrayOpen = True
            ElseIf MetroSwitch12.SwitchState = UIFramework.SwitchState.Right Then
                DiscTray.TrayOpen = False
            End If
        End If
    End Sub
#End Region

#Region "Sicherheit"
    ''' <summary>
    ''' Same line format and first-match rules as ReadGeneralSettings.
    ''' </summary>
    Sub ReadSecuritySettings()
        Dim readsecurity = System.IO.File.ReadAllLines(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "security.sf"))
        For Each line In readsecurity
            If line.Contains("CMDAccess") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                CMDAccess = linesplit(1)
                Continue For
            ElseIf line.Contains("Firewall") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                Firewall = linesplit(1)
                Continue For
            ElseIf line.Contains("UserAccountControl") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                UserAccountControl = linesplit(1)
                Continue For
            End If
        Next
    End Sub
    Sub WriteSecuritySettings()
        If IO.File.Exists(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "security.sf")) Then
            IO.File.Delete(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "security.sf"))
        End If
        Dim writer As New System.IO.StreamWriter(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "security.sf"))
        With writer
            .WriteLine("CMDAccess:" + CMDAccess.ToString)
            .WriteLine("Firewall:" + Firewall.ToString)
            .WriteLine("UserAccountControl:" + UserAccountControl.ToString)
            .Flush()
            .Close()
        End With
    End Sub
    Private Sub MetroButton4_Click(sender As System.Object, e As System.EventArgs) Handles MetroButton4.Click
        SecuritySettings.CommandLineAccess = Windows.CMDAccess.AllAccess
        ' The file stores this field, not SecuritySettings.CommandLineAccess, so 0 is what the
        ' reset writes for CMDAccess.
        CMDAccess = 0
        SecuritySettings.Firewall = True
        Firewall = True
        SecuritySettings.UserAccountControl = True
        UserAccountControl = True
        My.Settings.Changed = True
        WriteSecuritySettings()
        MessageBox.Show("Der Standardeinstellungen wurden erfolgreich wiederhergestellt.", "Erfolg", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' The items are in the order of Windows.CMDAccess, so index 0 is AllAccess. As in the reset, the file
    ''' keeps the index (CMDAccess).
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If FirstRun = False Then
            SecuritySettings.CommandLineAccess = CType(ComboBox1.SelectedIndex, Windows.CMDAccess)
            CMDAccess = ComboBox1.SelectedIndex
            My.Settings.Changed = True
            WriteSecuritySettings()
        End If
    End Sub
    Private Sub MetroSwitch13_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch13.StateChanged
        If FirstRun = False Then
            If MetroSwitch13.SwitchState = UIFramework.SwitchState.Left Then
                SecuritySettings.Firewall = True
                Firewall = True
            ElseIf MetroSwitch13.SwitchState = UIFramework.SwitchState.Right Then
                SecuritySettings.Firewall = False
                Firewall = False
            End If
            My.Settings.Changed = True
            WriteSecuritySettings()
        End If
    End Sub
    Private Sub MetroSwitch14_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch14.StateChanged
        If FirstRun = False Then
            If MetroSwitch14.SwitchState = UIFramework.SwitchState.Left Then
                SecuritySettings.UserAccountControl = True
                UserAccountControl = True
            ElseIf MetroSwitch14.SwitchState = UIFramework.SwitchState.Right Then
                SecuritySettings.UserAccountControl = False
                UserAccountControl = False
            End If
            My.Settings.Changed = True
            WriteSecuritySettings()
        End If
    End Sub
#End Region

#Region "Windows 8"
    ''' <summary>
    ''' Same line format and first-match rules as ReadGeneralSettings. "LockScreen" is not contained
    ''' in any later key, so its branch cannot catch the other screen keys.
    ''' </summary>
    Sub ReadWindows8Settings()
        Dim readwindows8 = System.IO.File.ReadAllLines(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "windows8.sf"))
        For Each line In readwindows8
            If line.Contains("LockScreen") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                LockScreen = linesplit(1)
                Continue For
            ElseIf line.Contains("Charmbar") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                Charmbar = linesplit(1)
                Continue For
            ElseIf line.Contains("HotCorners") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                HotCorners = linesplit(1)
                Continue For
            ElseIf line.Contains("SkipMetroStartScreen") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                SkipMetroStartScreen = linesplit(1)
                Continue For
            ElseIf line.Contains("UninstallFromStart") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                UninstallFromStart = linesplit(1)
                Continue For
            ElseIf line.Contains("ChangeStartScreenBackground") Then
                Dim linesplit = System.Text.RegularExpressions.Regex.Split(line, ":")
                ChangeStartScreenBackground = linesplit(1)
                Continue For
            End If
        Next
    End Sub
    Sub WriteWindows8Settings()
        If IO.File.Exists(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "windows8.sf")) Then
            IO.File.Delete(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "windows8.sf"))
        End If
        Dim writer As New System.IO.StreamWriter(IO.Path.Combine(My.Application.Info.DirectoryPath, "settings", "windows8.sf"))
        With writer
            .WriteLine("LockScreen:" + LockScreen.ToString)
            .WriteLine("Charmbar:" + Charmbar.ToString)
            .WriteLine("HotCorners:" + HotCorners.ToString)
            .WriteLine("SkipMetroStartScreen:" + SkipMetroStartScreen.ToString)
            .WriteLine("UninstallFromStart:" + UninstallFromStart.ToString)
            .WriteLine("ChangeStartScreenBackground:" + ChangeStartScreenBackground.ToString)
            .Flush()
            .Close()
        End With
    End Sub
    Private Sub MetroButton11_Click(sender As System.Object, e As System.EventArgs) Handles MetroButton11.Click
        Windows8Settings.EnableLockScreen = True
        LockScreen = True
        Windows8Settings.EnableCharmbar = True
        Charmbar = True
        Windows8Settings.EnableHotCorners = True
        HotCorners = True
        Windows8Settings.SkipMetroStartScreen = False
        SkipMetroStartScreen = False
        Windows8Settings.EnableUninstallFromStart = True
        UninstallFromStart = True
        Windows8Settings.EnableChangingStartBackground = True
        ChangeStartScreenBackground = True
        My.Settings.Changed = True
        WriteWindows8Settings()
        MessageBox.Show("Der Standardeinstellungen wurden erfolgreich wiederhergestellt.", "Erfolg", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Sub MetroSwitch32_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch32.StateChanged
        If FirstRun = False Then
            If MetroSwitch32.SwitchState = UIFramework.SwitchState.Left Then
                Windows8Settings.EnableLockScreen = True
                LockScreen = True
            ElseIf MetroSwitch32.SwitchState = UIFramework.SwitchState.Right Then
                Windows8Settings.EnableLockScreen = False
                LockScreen = False
            End If
            My.Settings.Changed = True
            WriteWindows8Settings()
        End If
    End Sub
    Private Sub MetroSwitch33_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch33.StateChanged
        If FirstRun = False Then
            If MetroSwitch33.SwitchState = UIFramework.SwitchState.Left Then
                Windows8Settings.EnableCharmbar = True
                Charmbar = True
            ElseIf MetroSwitch33.SwitchState = UIFramework.SwitchState.Right Then
                Windows8Settings.EnableCharmbar = False
                Charmbar = False
            End If
            My.Settings.Changed = True
            WriteWindows8Settings()
        End If
    End Sub
    Private Sub MetroSwitch34_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch34.StateChanged
        If FirstRun = False Then
            If MetroSwitch34.SwitchState = UIFramework.SwitchState.Left Then
                Windows8Settings.EnableHotCorners = True
                HotCorners = True
            ElseIf MetroSwitch34.SwitchState = UIFramework.SwitchState.Right Then
                Windows8Settings.EnableHotCorners = False
                HotCorners = False
            End If
            My.Settings.Changed = True
            WriteWindows8Settings()
        End If
    End Sub
    Private Sub MetroSwitch35_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch35.StateChanged
        If FirstRun = False Then
            If MetroSwitch35.SwitchState = UIFramework.SwitchState.Left Then
                Windows8Settings.SkipMetroStartScreen = True
                SkipMetroStartScreen = True
            ElseIf MetroSwitch35.SwitchState = UIFramework.SwitchState.Right Then
                Windows8Settings.SkipMetroStartScreen = False
                SkipMetroStartScreen = False
            End If
            My.Settings.Changed = True
            WriteWindows8Settings()
        End If
    End Sub
    Private Sub MetroSwitch36_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch36.StateChanged
        If FirstRun = False Then
            If MetroSwitch36.SwitchState = UIFramework.SwitchState.Left Then
                Windows8Settings.EnableUninstallFromStart = True
                UninstallFromStart = True
            ElseIf MetroSwitch36.SwitchState = UIFramework.SwitchState.Right Then
                Windows8Settings.EnableUninstallFromStart = False
                UninstallFromStart = False
            End If
            My.Settings.Changed = True
            WriteWindows8Settings()
        End If
    End Sub
    Private Sub MetroSwitch37_StateChanged(sender As Object, e As System.EventArgs) Handles MetroSwitch37.StateChanged
        If FirstRun = False Then
            If MetroSwitch37.SwitchState = UIFramework.SwitchState.Left Then
                Windows8Settings.EnableChangingStartBackground = True
                ChangeStartScreenBackground = True
            ElseIf MetroSwitch37.SwitchState = UIFramework.SwitchState.Right Then
                Windows8Settings.EnableChangingStartBackground = False
                ChangeStartScreenBackground = False
            End If
            My.Settings.Changed = True
            WriteWindows8Settings()
        End If
    End Sub
#End Region

#Region "Über"
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Process.Start("mailto:kontakt@mail.example")
        Catch ex As System.ComponentModel.Win32Exception When Type.GetType("Mono.Runtime") IsNot Nothing
            ' As with the manual (MetroButton12): under Mono the mail program is reached through xdg-open.
            Process.Start("xdg-open", "mailto:kontakt@mail.example")
        End Try
    End Sub
#End Region

#Region "Monitor"
    Private Sub TrackBar2_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar2.Scroll
        ' This runs on every Scroll event, so the gamma changes while the slider moves, not only
        ' when it is released. The label gets the integer value through implicit conversion to
        ' text.
        Monitor.MonitorGamma = TrackBar2.Value
        Label18.Text = TrackBar2.Value
    End Sub
#End Region

#Region "Einstellungen"
    ''' <summary>
    ''' Autostart: the Run value TweakUtils (the path of the program) makes Windows start TweakUtils at logon.
    ''' As with MetroCheck2, Load's setting of Checked changes nothing.
    ''' </summary>
    Private Sub MetroCheck1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles MetroCheck1.CheckedChanged
        If FirstRun = False Then
            Using RunKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
                If MetroCheck1.Checked Then
                    RunKey.SetValue("TweakUtils", Application.ExecutablePath, RegistryValueKind.String)
                Else
                    RunKey.DeleteValue("TweakUtils", False)
                End If
            End Using
            My.Settings.Autostart = MetroCheck1.Checked
        End If
    End Sub
    Private Sub MetroCheck2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles MetroCheck2.CheckedChanged
        ' Setting Checked from code also raises CheckedChanged. While FirstRun is True, the change
        ' is neither saved nor followed by a restart.
        If FirstRun = False Then
            My.Settings.GlassDesign = MetroCheck2.Checked
            ' The setting is saved explicitly before Restart, so the value is already stored when
            ' the new instance starts.
            My.Settings.Save()
            DesignChange = True
            MessageBox.Show("Die Andwendung wird jetzt neu gestartet, damit die Änderungen wirksam werden.", "Anwendung neu starten", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Application.Restart()
        End If
    End Sub
#End Region

#Region "Anpassen"
    Private Sub MetroButton13_Click(sender As System.Object, e As System.EventArgs) Handles MetroButton13.Click
        Form9.Show()
    End Sub
    Private Sub MetroButton14_Click(sender As System.Object, e As System.EventArgs) Handles MetroButton14.Click
        Dim file As New OpenFileDialog
        ' Each pair is "description|patterns". The dialog opens on the first entry, JPG, so PNG
        ' and BMP files are only listed after the user switches the filter.
        file.Filter = "JPG (*.jpg, *.jpeg)|*.jpg;*.jpeg|Portable Network Graphics (*.png)|*.png|Bitmap (*.bmp)|*.bmp"
        If file.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ImagePath = file.FileName
            ' Image.FromFile keeps the file locked while the image is alive. ImagePath is set
            ' before loading, so if the file is not a valid image and FromFile throws, ImagePath
            ' already holds the new path while the text box still shows the old one.
            Dim OldImage = PictureBox1.Image
            PictureBox1.Image = Image.FromFile(file.FileName)
            ' The picture shown before is released, and with it the lock on its file.
            If OldImage IsNot Nothing Then OldImage.Dispose()
            TextBox2.Text = file.FileName
        End If
    End Sub
    ''' <summary>
    ''' Makes the picture chosen with MetroButton14 (ImagePath) the background of the logon screen.
    ''' </summary>
    Private Sub MetroButton6_Click(sender As System.Object, e As System.EventArgs) Handles MetroButton6.Click
        If String.IsNullOrEmpty(ImagePath) Then
            MessageBox.Show("Bitte wählen Sie zuerst ein Hintergrundbild aus.", "Anmeldebildschirm", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        Try
            Windows.Settings.LogonScreen.ApplyBackground(ImagePath)
            My.Settings.Changed = True
            MessageBox.Show("Das Hintergrundbild des Anmeldebildschirms wurde erfolgreich geändert.", "Erfolg", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
            MessageBox.Show(ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub MetroButton7_Click(sender As System.Object, e As System.EventArgs) Handles MetroButton7.Click
        Try
            Windows.Settings.LogonScreen.RestoreDefaultBackground()
            My.Settings.Changed = True
            MessageBox.Show("Der Standardhintergrund des Anmeldebildschirms wurde erfolgreich wiederhergestellt.", "Erfolg", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
            MessageBox.Show(ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Registers the application under a fixed CLSID in HKEY_CLASSES_ROOT and lists it in the
    ''' Control Panel namespace under HKEY_LOCAL_MACHINE. Both hives need write access, which
    ''' normally means an elevated process; without it OpenSubKey with writable True throws. The
    ''' CLSID text must be the same in every path below.
    ''' </summary>
    Sub AddTweakUtilsToControlPanel()
        Dim key = Registry.ClassesRoot.OpenSubKey("CLSID", True)
        ' CreateSubKey opens the key if it already exists, so running this again rewrites the
        ' values instead of failing. The key it returns is closed at once, so the key is opened
        ' again below for writing.
        key.CreateSubKey("{D14ED2E1-C75B-443c-BD7C-FC03B2F08C19}").Close()
        Dim TweakUtilsKey = Registry.ClassesRoot.OpenSubKey("CLSID\{D14ED2E1-C75B-443c-BD7C-FC03B2F08C19}", True)
        ' Nothing as the value name sets the key's default value, which is the display name.
        TweakUtilsKey.SetValue(Nothing, "TweakUtils", Microsoft.Win32.RegistryValueKind.String)
        TweakUtilsKey.SetValue("InfoTip", "Mit TweakUtils können Sie ihren Computer an ihre Bedürfnisse anpassen und können Informationen zum besseren Verständnis über ihren Computer auslesen.", Microsoft.Win32.RegistryValueKind.String)
        TweakUtilsKey.CreateSubKey("DefaultIcon").Close()
        Dim DefaultIcon = Registry.ClassesRoot.OpenSubKey("CLSID\{D14ED2E1-C75B-443c-BD7C-FC03B2F08C19}\DefaultIcon", True)
        ' ",0" after the path selects the first icon resource in the executable.
        DefaultIcon.SetValue(Nothing, Application.ExecutablePath + ",0", Microsoft.Win32.RegistryValueKind.String)
        TweakUtilsKey.CreateSubKey("Shell").Close()
        TweakUtilsKey.CreateSubKey("Shell\Open").Close()
        TweakUtilsKey.CreateSubKey("Shell\Open\command").Close()
        Dim cmdkey = Registry.ClassesRoot.OpenSubKey("CLSID\{D14ED2E1-C75B-443c-BD7C-FC03B2F08C19}\Shell\Open\command", True)
        ' The default value of Shell\Open\command is the command Explorer runs when the entry is
        ' opened.
        cmdkey.SetValue(Nothing, Application.ExecutablePath, Microsoft.Win32.RegistryValueKind.String)
        TweakUtilsKey.CreateSubKey("ShellFolder").Close()
        Dim ShellFolder = Registry.ClassesRoot.OpenSubKey("CLSID\{D14ED2E1-C75B-443c-BD7C-FC03B2F08C19}\ShellFolder", True)
        ' The four flags are distinct bits, so their sum equals their Or: &H10 + &H4 + &H2 + &H8 =
        ' &H1E (30), stored as a DWORD.
        ShellFolder.SetValue("Attributes", (&H10 + &H4 + &H2 + &H8), Microsoft.Win32.RegistryValueKind.DWord)
        'Folgender Quelltext trägt die Apllikation in die Windows Systemsteuerung ein. (Eine Art 'Fake-Eintrag'), sodass TweakUtils
        'in der Windows Systemsteuerung auffindbar ist.
        Dim NameSpaceKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace", True)
        NameSpaceKey.CreateSubKey("{D14ED2E1-C75B-443c-BD7C-FC03B2F08C19}").Close()
        Dim NameSpaceTweakUtilsKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace\{D14ED2E1-C75B-443c-BD7C-FC03B2F08C19}", True)
        NameSpaceTweakUtilsKey.SetValue(Nothing, "Fügt TweakUtils zur Systemsteuerung hinzu ...", Microsoft.Win32.RegistryValueKind.String)
        For Each OpenKey In {NameSpaceTweakUtilsKey, NameSpaceKey, ShellFolder, cmdkey, DefaultIcon, TweakUtilsKey, key}
            OpenKey.Close()
        Next
    End Sub
End Class
End Namespace
