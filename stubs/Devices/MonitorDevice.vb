' Stand-in for the monitor: it keeps the state it was given, there is no device here.
' On Windows the program reaches the monitor through WMI (WmiMonitorBrightnessMethods), SetDeviceGammaRamp,
' ChangeDisplaySettingsEx and the SC_MONITORPOWER message; this class takes what those calls would hand over.
Namespace Devices
    Public NotInheritable Class MonitorDevice
        Private Shared _Brightness As Integer = 100
        Private Shared _Orientation As Integer = 0
        ''' <summary>
        ''' Brightness in percent, 0 to 100, as WMI reports and takes it.
        ''' </summary>
        Public Shared Property Brightness As Integer
            Get
                Return _Brightness
            End Get
            Set(value As Integer)
                If value < 0 OrElse value > 100 Then Throw New ArgumentOutOfRangeException("value", value, "Die Helligkeit liegt zwischen 0 und 100.")
                _Brightness = value
            End Set
        End Property
        ''' <summary>
        ''' The gamma ramp as SetDeviceGammaRamp takes it: 3 colours (red, green, blue) by 256 steps.
        ''' </summary>
        Public Shared Property GammaRamp As UShort(,)
        ''' <summary>
        ''' The orientation as DEVMODE.dmDisplayOrientation gives it: 0 = 0°, 1 = 90°, 2 = 180°, 3 = 270°.
        ''' </summary>
        Public Shared Property Orientation As Integer
            Get
                Return _Orientation
            End Get
            Set(value As Integer)
                If value < 0 OrElse value > 3 Then Throw New ArgumentOutOfRangeException("value", value, "Die Ausrichtung liegt zwischen 0 und 3.")
                _Orientation = value
            End Set
        End Property
        ''' <summary>
        ''' True while the monitor is on.
        ''' </summary>
        Public Shared Property PoweredOn As Boolean = True
    End Class
End Namespace
