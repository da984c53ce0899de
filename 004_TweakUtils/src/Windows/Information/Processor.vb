Namespace Windows.Information
    ''' <summary>
    ''' The processor: its data as WMI keeps it (Win32_Processor), the logical processors from Environment and the
    ''' temperature of the ACPI thermal zone. Sizes and speeds are text with their unit, "" where the machine gives none.
    ''' </summary>
    Public Class Processor
        Public ReadOnly Property Name As String
            Get
                Return MachineQuery.Wmi("Win32_Processor", "Name")
            End Get
        End Property
        ''' <summary>
        ''' The highest clock rate, e.g. "3400 MHz".
        ''' </summary>
        Public ReadOnly Property ClockSpeed As String
            Get
                Return WithUnit(MachineQuery.Wmi("Win32_Processor", "MaxClockSpeed"), "MHz")
            End Get
        End Property
        ''' <summary>
        ''' The cores of all processors of the machine.
        ''' </summary>
        Public ReadOnly Property Cores As Integer
            Get
                Return MachineQuery.WmiObjects("Win32_Processor").Sum(Function(p) CInt(If(p("NumberOfCores"), 0)))
            End Get
        End Property
        Public ReadOnly Property LogicalProcessors As Integer
            Get
                Return Environment.ProcessorCount
            End Get
        End Property
        Public ReadOnly Property L2CacheSize As String
            Get
                Return WithUnit(MachineQuery.Wmi("Win32_Processor", "L2CacheSize"), "KB")
            End Get
        End Property
        Public ReadOnly Property L2CacheSpeed As String
            Get
                Return WithUnit(MachineQuery.Wmi("Win32_Processor", "L2CacheSpeed"), "MHz")
            End Get
        End Property
        Public ReadOnly Property L3CacheSize As String
            Get
                Return WithUnit(MachineQuery.Wmi("Win32_Processor", "L3CacheSize"), "KB")
            End Get
        End Property
        Public ReadOnly Property L3CacheSpeed As String
            Get
                Return WithUnit(MachineQuery.Wmi("Win32_Processor", "L3CacheSpeed"), "MHz")
            End Get
        End Property
        ''' <summary>
        ''' The temperature of the first thermal zone, e.g. "50 °C". WMI keeps it in tenths of a kelvin.
        ''' </summary>
        Public ReadOnly Property Temperature As String
            Get
                Dim zones = MachineQuery.WmiObjects("MSAcpi_ThermalZoneTemperature", "root\WMI")
                If zones.Count = 0 OrElse zones(0)("CurrentTemperature") Is Nothing Then Return ""
                Return Math.Round(CDbl(zones(0)("CurrentTemperature")) / 10 - 273.15, 1) & " °C"
            End Get
        End Property
        ''' <summary>
        ''' The program has no pictures of processors, so there is none to show.
        ''' </summary>
        Public ReadOnly Property Picture As Image
            Get
                Return Nothing
            End Get
        End Property

        Private Shared Function WithUnit(value As String, unit As String) As String
            Return If(value = "", "", value & " " & unit)
        End Function
    End Class
End Namespace
