Namespace TweakUtils
    ''' <summary>
    ''' The settings objects and devices that Form1 uses, one of each for the whole program.
    ''' </summary>
    Public Module SettingsObjects
        Public GeneralSettings As New Global.Windows.Settings.GeneralSettings
        Public RepresentationSettings As New Global.Windows.Settings.RepresentationSettings
        Public DevicesSettings As New Global.Windows.Settings.DevicesSettings
        Public SecuritySettings As New Global.Windows.Settings.SecuritySettings
        Public Windows8Settings As New Global.Windows.Settings.Windows8Settings
        Public Monitor As New Global.Windows.Settings.Monitor
        Public DiscTray As New Global.Windows.Settings.DiscTray
    End Module
End Namespace
