Imports Microsoft.Win32

Namespace Windows.Settings
    ''' <summary>
    ''' The tweaks of the tab "Darstellung". Each property sets the Windows values that make its tweak.
    ''' </summary>
    Public Class RepresentationSettings
        Private Const Desktop As String = "Control Panel\Desktop"
        Private Const WindowMetrics As String = "Control Panel\Desktop\WindowMetrics"
        Private Const Advanced As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced"
        ''' <summary>
        ''' The shell's "Copy to folder" and "Move to folder" context menu handlers.
        ''' </summary>
        Private Const ContextMenuHandlers As String = "AllFilesystemObjects\shellex\ContextMenuHandlers"
        Private Const RecycleBinInComputer As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\MyComputer\NameSpace\{645FF040-5081-101B-9F08-00AA002F954E}"
        Private Const TaskbarSettings As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\StuckRects2"

        ''' <summary>
        ''' The arrows on shortcut icons. Off: shell icon 29 (the overlay) is the empty icon of shell32.dll.
        ''' </summary>
        Public WriteOnly Property ShortcutArrows As Boolean
            Set(value As Boolean)
                If value Then
                    RegistryTweak.DeleteValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Icons", "29")
                Else
                    RegistryTweak.SetValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Icons", "29", "%windir%\System32\shell32.dll,-50", RegistryValueKind.ExpandString)
                End If
            End Set
        End Property
        ''' <summary>
        ''' The Windows version and build drawn on the desktop.
        ''' </summary>
        Public WriteOnly Property PaintDesktopVersion As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.CurrentUser, Desktop, "PaintDesktopVersion", value)
            End Set
        End Property
        ''' <summary>
        ''' The icons of the notification area are shown.
        ''' </summary>
        Public WriteOnly Property DisplayTrayItems As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoTrayItemsDisplay", Not value)
            End Set
        End Property
        ''' <summary>
        ''' Windows are animated when minimized and maximized.
        ''' </summary>
        Public WriteOnly Property AnimateWindow As Boolean
            Set(value As Boolean)
                RegistryTweak.SetValue(Registry.CurrentUser, WindowMetrics, "MinAnimate", If(value, "1", "0"), RegistryValueKind.String)
            End Set
        End Property
        ''' <summary>
        ''' Aero Shake: shaking a window minimizes all others.
        ''' </summary>
        Public WriteOnly Property AeroShake As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "NoWindowMinimizingShortcuts", Not value)
            End Set
        End Property
        ''' <summary>
        ''' Aero Snap: windows dragged to a screen edge are arranged.
        ''' </summary>
        Public WriteOnly Property AeroSnap As Boolean
            Set(value As Boolean)
                RegistryTweak.SetValue(Registry.CurrentUser, Desktop, "WindowArrangementActive", If(value, "1", "0"), RegistryValueKind.String)
            End Set
        End Property
        ''' <summary>
        ''' Balloon tips of the notification area.
        ''' </summary>
        Public WriteOnly Property NotificationBalloons As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.CurrentUser, Advanced, "EnableBalloonTips", value)
            End Set
        End Property
        ''' <summary>
        ''' Aero Peek: the desktop preview when pointing at the "Desktop anzeigen" button.
        ''' </summary>
        Public WriteOnly Property DesktopPreview As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.CurrentUser, Advanced, "DisablePreviewDesktop", Not value)
            End Set
        End Property
        ''' <summary>
        ''' True: the taskbar always stays visible; False: it hides itself (bit 1 of the flags in byte 8 of
        ''' StuckRects2 Settings). Without a stored layout the Windows one is made: taskbar at the bottom, 40 px high.
        ''' </summary>
        Public WriteOnly Property TaskbarVisible As Boolean
            Set(value As Boolean)
                Dim layout As Byte()
                Using key = Registry.CurrentUser.OpenSubKey(TaskbarSettings)
                    layout = If(key Is Nothing, Nothing, TryCast(key.GetValue("Settings"), Byte()))
                End Using
                If layout Is Nothing OrElse layout.Length < 12 Then
                    Dim screen = System.Windows.Forms.Screen.PrimaryScreen.Bounds
                    layout = New Byte(39) {}
                    ' cbSize, -1, flags (2 = always on top), edge (3 = bottom), size, rectangle left/top/right/bottom
                    Dim fields = {40, -1, 2, 3, 62, 40, 0, screen.Height - 40, screen.Width, screen.Height}
                    For i = 0 To fields.Length - 1
                        BitConverter.GetBytes(fields(i)).CopyTo(layout, i * 4)
                    Next
                End If
                layout(8) = If(value, CByte(layout(8) And Not 1), CByte(layout(8) Or 1))
                RegistryTweak.SetValue(Registry.CurrentUser, TaskbarSettings, "Settings", layout, RegistryValueKind.Binary)
            End Set
        End Property
        ''' <summary>
        ''' "Kopieren in Ordner" and "Verschieben in Ordner" in the context menu of files and folders.
        ''' </summary>
        Public WriteOnly Property ExtendedContextMenu As Boolean
            Set(value As Boolean)
                If value Then
                    RegistryTweak.SetValue(Registry.ClassesRoot, ContextMenuHandlers & "\Copy To", Nothing, "{C2FBB630-2971-11D1-A18C-00C04FD75D13}", RegistryValueKind.String)
                    RegistryTweak.SetValue(Registry.ClassesRoot, ContextMenuHandlers & "\Move To", Nothing, "{C2FBB631-2971-11D1-A18C-00C04FD75D13}", RegistryValueKind.String)
                Else
                    Registry.ClassesRoot.DeleteSubKeyTree(ContextMenuHandlers & "\Copy To", False)
                    Registry.ClassesRoot.DeleteSubKeyTree(ContextMenuHandlers & "\Move To", False)
                End If
            End Set
        End Property
        ''' <summary>
        ''' The recycle bin is listed in "Computer".
        ''' </summary>
        Public WriteOnly Property RecycleBinOnComputer As Boolean
            Set(value As Boolean)
                If value Then
                    Registry.LocalMachine.CreateSubKey(RecycleBinInComputer).Close()
                Else
                    Registry.LocalMachine.DeleteSubKeyTree(RecycleBinInComputer, False)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Milliseconds the pointer rests on "Desktop anzeigen" before Aero Peek shows the desktop.
        ''' </summary>
        Public WriteOnly Property AeroPeekDelayTime As Integer
            Set(value As Integer)
                RegistryTweak.SetValue(Registry.CurrentUser, Advanced, "DesktopLivePreviewHoverTime", value)
            End Set
        End Property
        ''' <summary>
        ''' Both window border widths, as WindowMetrics keeps them (text, -15 per pixel).
        ''' </summary>
        Public WriteOnly Property WindowBorders As Global.Windows.WindowBorder
            Set(value As Global.Windows.WindowBorder)
                RegistryTweak.SetValue(Registry.CurrentUser, WindowMetrics, "BorderWidth", value.BorderWidth.ToString, RegistryValueKind.String)
                RegistryTweak.SetValue(Registry.CurrentUser, WindowMetrics, "PaddedBorderWidth", value.PaddedBorderWidth.ToString, RegistryValueKind.String)
            End Set
        End Property
        ''' <summary>
        ''' The path of the desktop background picture.
        ''' </summary>
        Public WriteOnly Property Wallpaper As String
            Set(value As String)
                RegistryTweak.SetValue(Registry.CurrentUser, Desktop, "Wallpaper", value, RegistryValueKind.String)
            End Set
        End Property
    End Class
End Namespace
