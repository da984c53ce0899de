Imports Microsoft.Win32

Namespace Windows.Settings
    ''' <summary>
    ''' The tweaks of the tab "Sicherheit". Each property sets the Windows values that make its tweak.
    ''' </summary>
    Public Class SecuritySettings
        Private Const FirewallPolicy As String = "SYSTEM\CurrentControlSet\Services\SharedAccess\Parameters\FirewallPolicy"

        ''' <summary>
        ''' Access to the command prompt (the DisableCMD policy of the user).
        ''' </summary>
        Public WriteOnly Property CommandLineAccess As Global.Windows.CMDAccess
            Set(value As Global.Windows.CMDAccess)
                RegistryTweak.SetValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\System", "DisableCMD", CInt(value))
            End Set
        End Property
        ''' <summary>
        ''' The Windows Firewall, in the domain, private (standard) and public network profile.
        ''' </summary>
        Public WriteOnly Property Firewall As Boolean
            Set(value As Boolean)
                For Each profile In {"DomainProfile", "StandardProfile", "PublicProfile"}
                    RegistryTweak.SetFlag(Registry.LocalMachine, FirewallPolicy & "\" & profile, "EnableFirewall", value)
                Next
            End Set
        End Property
        ''' <summary>
        ''' User Account Control.
        ''' </summary>
        Public WriteOnly Property UserAccountControl As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "EnableLUA", value)
            End Set
        End Property
    End Class
End Namespace
