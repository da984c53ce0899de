Imports Microsoft.Win32

Namespace Windows.Settings
    ''' <summary>
    ''' The tweak of the tab "Geräte" that Windows keeps in the registry.
    ''' </summary>
    Public Class DevicesSettings
        ''' <summary>
        ''' Windows warns when a drive runs low on free space.
        ''' </summary>
        Public WriteOnly Property LowDiskSpaceCheck As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoLowDiskSpaceChecks", Not value)
            End Set
        End Property
    End Class
End Namespace
