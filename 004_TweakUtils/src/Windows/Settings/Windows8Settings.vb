Imports Microsoft.Win32

Namespace Windows.Settings
    ''' <summary>
    ''' The tweaks of the tab "Windows 8". Each property sets the Windows values that make its tweak.
    ''' </summary>
    Public Class Windows8Settings
        Private Const Personalization As String = "SOFTWARE\Policies\Microsoft\Windows\Personalization"
        Private Const EdgeUI As String = "Software\Microsoft\Windows\CurrentVersion\ImmersiveShell\EdgeUI"

        ''' <summary>
        ''' The lock screen before the logon.
        ''' </summary>
        Public WriteOnly Property EnableLockScreen As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.LocalMachine, Personalization, "NoLockScreen", Not value)
            End Set
        End Property
        ''' <summary>
        ''' The charms bar that the right screen corners open.
        ''' </summary>
        Public WriteOnly Property EnableCharmbar As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.CurrentUser, EdgeUI, "DisableCharmsHint", Not value)
                RegistryTweak.SetFlag(Registry.CurrentUser, EdgeUI, "DisableTRCorner", Not value)
            End Set
        End Property
        ''' <summary>
        ''' The upper left corner that switches between the recent apps.
        ''' </summary>
        Public WriteOnly Property EnableHotCorners As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.CurrentUser, EdgeUI, "DisableTLCorner", Not value)
            End Set
        End Property
        ''' <summary>
        ''' After the logon Windows opens the desktop instead of the start screen.
        ''' </summary>
        Public WriteOnly Property SkipMetroStartScreen As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\StartPage", "OpenAtLogon", Not value)
            End Set
        End Property
        ''' <summary>
        ''' Apps may be uninstalled from the start screen.
        ''' </summary>
        Public WriteOnly Property EnableUninstallFromStart As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "NoUninstallFromStart", Not value)
            End Set
        End Property
        ''' <summary>
        ''' The background of the start screen may be changed.
        ''' </summary>
        Public WriteOnly Property EnableChangingStartBackground As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.LocalMachine, Personalization, "NoChangingStartMenuBackground", Not value)
            End Set
        End Property
    End Class
End Namespace
