Imports System.IO
Imports Microsoft.Win32

Namespace Windows.Settings
    ''' <summary>
    ''' The tweaks of the tab "Allgemein". Each property sets the Windows values that make its tweak.
    ''' </summary>
    Public Class GeneralSettings
        Private Const PoliciesExplorer As String = "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer"
        Private Const MemoryManagement As String = "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management"
        ''' <summary>
        ''' The folder whose name ends with this CLSID shows every Control Panel task ("GodMode").
        ''' </summary>
        Private Const GodModeFolder As String = "GodMode.{ED7BA470-8E54-465E-825C-99712043E01C}"

        ''' <summary>
        ''' True: the GodMode folder is on the desktop; False: it is removed.
        ''' </summary>
        Public WriteOnly Property GodMode As Boolean
            Set(value As Boolean)
                Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), GodModeFolder)
                If value Then
                    Directory.CreateDirectory(folder)
                ElseIf Directory.Exists(folder) Then
                    Directory.Delete(folder)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Boot defragmentation (Dfrg\BootOptimizeFunction Enable "Y"/"N").
        ''' </summary>
        Public WriteOnly Property BootOptimizing As Boolean
            Set(value As Boolean)
                RegistryTweak.SetValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Dfrg\BootOptimizeFunction", "Enable", If(value, "Y", "N"), RegistryValueKind.String)
            End Set
        End Property
        ''' <summary>
        ''' The confirmation before files are moved to the recycle bin.
        ''' </summary>
        Public WriteOnly Property ConfirmFileDeleteDialog As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.CurrentUser, PoliciesExplorer, "ConfirmFileDelete", value)
            End Set
        End Property
        ''' <summary>
        ''' Windows Update restarts the computer on its own, even with users logged on.
        ''' </summary>
        Public WriteOnly Property AutoRebootAfterUpdate As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\WindowsUpdate\AU", "NoAutoRebootWithLoggedOnUsers", Not value)
            End Set
        End Property
        ''' <summary>
        ''' The Windows key shortcuts (Win+X, Win+E, ...).
        ''' </summary>
        Public WriteOnly Property WinX As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.CurrentUser, PoliciesExplorer, "NoWinKeys", Not value)
            End Set
        End Property
        ''' <summary>
        ''' The Task Manager may be started.
        ''' </summary>
        Public WriteOnly Property TaskManager As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\System", "DisableTaskMgr", Not value)
            End Set
        End Property
        ''' <summary>
        ''' For an unknown file type Windows offers to search the web for a program.
        ''' </summary>
        Public WriteOnly Property WebSearchPrompt As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.CurrentUser, PoliciesExplorer, "NoInternetOpenWith", Not value)
            End Set
        End Property
        ''' <summary>
        ''' Windows restarts after a system error (blue screen).
        ''' </summary>
        Public WriteOnly Property AutoRebootAfterCrash As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Control\CrashControl", "AutoReboot", value)
            End Set
        End Property
        ''' <summary>
        ''' Programs that do not respond are ended at shutdown without asking.
        ''' </summary>
        Public WriteOnly Property ForceShutdown As Boolean
            Set(value As Boolean)
                RegistryTweak.SetValue(Registry.CurrentUser, "Control Panel\Desktop", "AutoEndTasks", If(value, "1", "0"), RegistryValueKind.String)
            End Set
        End Property
        ''' <summary>
        ''' Windows Error Reporting.
        ''' </summary>
        Public WriteOnly Property ErrorReporting As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\Windows Error Reporting", "Disabled", Not value)
            End Set
        End Property
        ''' <summary>
        ''' Simple file sharing: network users are signed in as guest.
        ''' </summary>
        Public WriteOnly Property SimpleFileSharing As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Control\Lsa", "forceguest", value)
            End Set
        End Property
        ''' <summary>
        ''' The kernel and drivers stay in memory and are never paged out.
        ''' </summary>
        Public WriteOnly Property KernelInMemory As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.LocalMachine, MemoryManagement, "DisablePagingExecutive", value)
            End Set
        End Property
        ''' <summary>
        ''' The page file is cleared at shutdown.
        ''' </summary>
        Public WriteOnly Property ClearPageFileAtShutdown As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.LocalMachine, MemoryManagement, "ClearPageFileAtShutdown", value)
            End Set
        End Property
        ''' <summary>
        ''' True: the QoS packet scheduler reserves its default 20 % of the bandwidth; False: it reserves none.
        ''' </summary>
        Public WriteOnly Property BandwidthLimit As Boolean
            Set(value As Boolean)
                RegistryTweak.SetValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\Psched", "NonBestEffortLimit", If(value, 20, 0))
            End Set
        End Property
        ''' <summary>
        ''' Detailed status messages at startup, shutdown, logon and logoff.
        ''' </summary>
        Public WriteOnly Property VerboseLogging As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "VerboseStatus", value)
            End Set
        End Property
    End Class
End Namespace
