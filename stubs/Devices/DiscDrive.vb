' Stand-in for the disc tray of the optical drive: it keeps the state it was given, there is no device here.
' On Windows the program opens and closes the tray through the MCI commands "set cdaudio door open/closed".
Namespace Devices
    Public NotInheritable Class DiscDrive
        ''' <summary>
        ''' True while the tray is open.
        ''' </summary>
        Public Shared Property TrayOpen As Boolean
    End Class
End Namespace
