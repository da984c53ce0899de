' Stand-in for the monitor: it keeps the state it was given, there is no device here.
' On Windows the program reaches the monitor through WMI (WmiMonitorBrightnessMethods), SetDeviceGammaRamp,
' ChangeDisplaySettingsEx and the SC_MONITORPOWER message; this class takes what those calls would hand over.
Namespace Devices
    Public NotInheritable Class MonitorDevice
        ''' <summary>
        ''' Brightness in percent, 0 to 100, as WMI reports and takes it.
        ''' </summary>
        Public Shared Property Brightness As Integer = 100
        ''' <summary>
        ''' The gamma ramp as SetDeviceGammaRamp takes it: 3 colours (red, green, blue) by 256 steps.
        ''' </summary>
        Public Shared Property GammaRamp As UShort(,)
        ''' <summary>
        ''' The orientation as DEVMODE.dmDisplayOrientation gives it: 0 = 0°, 1 = 90°, 2 = 180°, 3 = 270°.
        ''' </summary>
        Public Shared Property Orientation As Integer
        ''' <summary>
        ''' True while the monitor is on.
        ''' </summary>
        Public Shared Property PoweredOn As Boolean = True
    End Class
End Namespace
