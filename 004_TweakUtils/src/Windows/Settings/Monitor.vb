Namespace Windows.Settings
    ''' <summary>
    ''' The display orientations in the order of the Windows values (DEVMODE dmDisplayOrientation) and of
    ''' the list on the tab "Geräte": Querformat, Hochformat, Querformat (gedreht), Hochformat (gedreht).
    ''' </summary>
    Public Enum DisplayOrientation
        Landscape = 0
        Portrait = 1
        LandscapeFlipped = 2
        PortraitFlipped = 3
    End Enum

    ''' <summary>
    ''' The monitor: brightness, gamma, orientation and power. Here it drives the monitor stand-in of stubs/Devices.
    ''' </summary>
    Public Class Monitor
        ''' <summary>
        ''' Brightness in percent (0 to 100).
        ''' </summary>
        Public Property MonitorBrightness As Integer
            Get
                Return Global.Devices.MonitorDevice.Brightness
            End Get
            Set(value As Integer)
                Global.Devices.MonitorDevice.Brightness = value
            End Set
        End Property
        ''' <summary>
        ''' Gamma in tenths: 10 is 1.0 (unchanged), above it is brighter, below darker. It reaches the monitor as the
        ''' ramp of 256 levels per colour that Windows takes (SetDeviceGammaRamp).
        ''' </summary>
        Public WriteOnly Property MonitorGamma As Integer
            Set(value As Integer)
                Dim ramp(2, 255) As UShort
                For level = 0 To 255
                    Dim output = CUShort(Math.Min(65535, Math.Round(Math.Pow(level / 255, 10 / value) * 65535)))
                    ramp(0, level) = output
                    ramp(1, level) = output
                    ramp(2, level) = output
                Next
                Global.Devices.MonitorDevice.GammaRamp = ramp
            End Set
        End Property
        Public Property MonitorOrientation As DisplayOrientation
            Get
                Return CType(Global.Devices.MonitorDevice.Orientation, DisplayOrientation)
            End Get
            Set(value As DisplayOrientation)
                Global.Devices.MonitorDevice.Orientation = CInt(value)
            End Set
        End Property
        ''' <summary>
        ''' True: the monitor is on; False: it is switched off (standby).
        ''' </summary>
        Public Property MonitorPower As Boolean
            Get
                Return Global.Devices.MonitorDevice.PoweredOn
            End Get
            Set(value As Boolean)
                Global.Devices.MonitorDevice.PoweredOn = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The tray of the optical drive. Here it drives the disc tray stand-in of stubs/Devices.
    ''' </summary>
    Public Class DiscTray
        ''' <summary>
        ''' True: the tray is open; False: it is closed.
        ''' </summary>
        Public Property TrayOpen As Boolean
            Get
                Return Global.Devices.DiscDrive.TrayOpen
            End Get
            Set(value As Boolean)
                Global.Devices.DiscDrive.TrayOpen = value
            End Set
        End Property
    End Class
End Namespace
