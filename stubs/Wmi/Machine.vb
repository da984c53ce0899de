' Stand-in for WMI: the instances of the WMI classes 004_TweakUtils queries, read from what this
' machine exposes (/sys/class/dmi/id, /proc/cpuinfo, /sys/devices/system/cpu, /sys/bus/pci,
' /sys/class/drm, /sys/class/thermal, /sys/class/power_supply, /proc/sys/dev/cdrom). Properties keep
' WMI's names, units and types; a value the machine does not expose is Nothing, as in WMI.
Imports System.Globalization

Namespace System.Management

    Friend Module Machine

        Private Const Dmi As String = "/sys/class/dmi/id/"

        Friend Function Instances(scope As String, className As String) As List(Of Dictionary(Of String, Object))
            Dim name = className.ToLowerInvariant()
            If scope.Equals("root\WMI", StringComparison.OrdinalIgnoreCase) Then
                If name = "msacpi_thermalzonetemperature" Then Return ThermalZones()
            ElseIf scope.Equals("root\CIMV2", StringComparison.OrdinalIgnoreCase) Then
                Select Case name
                    Case "win32_computersystemproduct" : Return ComputerSystemProduct()
                    Case "win32_computersystem" : Return ComputerSystem()
                    Case "win32_processor" : Return Processors()
                    Case "win32_baseboard" : Return BaseBoard()
                    Case "win32_motherboarddevice" : Return MotherboardDevice()
                    Case "win32_bios" : Return Bios()
                    Case "win32_videocontroller" : Return VideoControllers()
                    Case "cim_videocontrollerresolution" : Return VideoResolutions()
                    Case "win32_cdromdrive" : Return CDROMDrives()
                    Case "win32_battery" : Return Batteries()
                End Select
            End If
            Throw New ManagementException("Invalid class")
        End Function

        ''' <summary>The trimmed content of a /sys or /proc file; Nothing if it is missing, empty or not readable.</summary>
        Private Function Read(path As String) As String
            Try
                Dim text = File.ReadAllText(path).Trim()
                Return If(text = "", Nothing, text)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Return Nothing
            End Try
        End Function

        Private Function One(properties As Dictionary(Of String, Object)) As List(Of Dictionary(Of String, Object))
            Return New List(Of Dictionary(Of String, Object)) From {properties}
        End Function

        Private Function None() As List(Of Dictionary(Of String, Object))
            Return New List(Of Dictionary(Of String, Object))
        End Function

        Private Function ComputerSystemProduct() As List(Of Dictionary(Of String, Object))
            If Not Directory.Exists(Dmi) Then Return None()
            Return One(New Dictionary(Of String, Object) From {
                {"Name", Read(Dmi & "product_name")}, {"Vendor", Read(Dmi & "sys_vendor")}, {"UUID", Read(Dmi & "product_uuid")}})
        End Function

        Private Function ComputerSystem() As List(Of Dictionary(Of String, Object))
            Return One(New Dictionary(Of String, Object) From {{"SystemFamily", Read(Dmi & "product_family")}})
        End Function

        Private Function BaseBoard() As List(Of Dictionary(Of String, Object))
            If Not Directory.Exists(Dmi) Then Return None()
            Return One(New Dictionary(Of String, Object) From {
                {"Manufacturer", Read(Dmi & "board_vendor")}, {"Product", Read(Dmi & "board_name")}})
        End Function

        Private Function Bios() As List(Of Dictionary(Of String, Object))
            If Not Directory.Exists(Dmi) Then Return None()
            Dim version = Read(Dmi & "bios_version")
            ' bios_date is MM/DD/YYYY; WMI gives a CIM datetime, yyyyMMddHHmmss.ffffff+zzz.
            Dim releaseDate As String = Nothing
            Dim parsed As Date
            If Date.TryParseExact(Read(Dmi & "bios_date"), "MM/dd/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, parsed) Then
                releaseDate = parsed.ToString("yyyyMMdd", CultureInfo.InvariantCulture) & "000000.000000+000"
            End If
            Return One(New Dictionary(Of String, Object) From {
                {"Name", version}, {"SMBIOSBIOSVersion", version}, {"Manufacturer", Read(Dmi & "bios_vendor")},
                {"SerialNumber", Read(Dmi & "product_serial")}, {"ReleaseDate", releaseDate}})
        End Function

        ''' <summary>One Win32_Processor per package ("physical id") of /proc/cpuinfo.</summary>
        Private Function Processors() As List(Of Dictionary(Of String, Object))
            Dim result = None()
            Dim cpuinfo = Read("/proc/cpuinfo")
            If cpuinfo Is Nothing Then Return result
            Dim blocks As New List(Of Dictionary(Of String, String))
            For Each block In cpuinfo.Replace(vbCr, "").Split({vbLf & vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim fields As New Dictionary(Of String, String)
                For Each line In block.Split(CChar(vbLf))
                    Dim colon = line.IndexOf(":"c)
                    If colon > 0 Then fields(line.Substring(0, colon).Trim()) = line.Substring(colon + 1).Trim()
                Next
                If fields.ContainsKey("processor") Then blocks.Add(fields)
            Next
            For Each package In blocks.GroupBy(Function(b) If(b.ContainsKey("physical id"), b("physical id"), "0"))
                Dim first = package.First()
                Dim cpus = package.Select(Function(b) "/sys/devices/system/cpu/cpu" & b("processor")).ToList()
                Dim cores = package.Where(Function(b) b.ContainsKey("core id")).Select(Function(b) b("core id")).Distinct().Count()
                If cores = 0 Then cores = package.Count()
                Dim mhz As Object = Nothing
                If first.ContainsKey("cpu MHz") Then mhz = CUInt(Math.Round(Double.Parse(first("cpu MHz"), CultureInfo.InvariantCulture)))
                Dim maxKHz = Read(cpus(0) & "/cpufreq/cpuinfo_max_freq")
                result.Add(New Dictionary(Of String, Object) From {
                    {"Name", If(first.ContainsKey("model name"), first("model name"), Nothing)},
                    {"NumberOfCores", CUInt(cores)}, {"MaxClockSpeed", If(maxKHz Is Nothing, mhz, CObj(CUInt(CLng(maxKHz) \ 1000)))},
                    {"L2CacheSize", CacheSize(cpus, 2)}, {"L3CacheSize", CacheSize(cpus, 3)},
                    {"L2CacheSpeed", Nothing}, {"L3CacheSpeed", Nothing}})
            Next
            Return result
        End Function

        ''' <summary>The KB of all caches of one level that the package's CPUs use, each shared cache counted once.</summary>
        Private Function CacheSize(cpus As List(Of String), level As Integer) As Object
            Dim seen As New HashSet(Of String)
            Dim total As Long = 0
            For Each cpu In cpus
                If Not Directory.Exists(cpu & "/cache") Then Continue For
                For Each index In Directory.GetDirectories(cpu & "/cache", "index*")
                    If Read(index & "/level") <> level.ToString() OrElse Read(index & "/type") = "Instruction" Then Continue For
                    Dim size = Read(index & "/size")
                    If size Is Nothing OrElse Not seen.Add(level & "/" & Read(index & "/id") & "/" & Read(index & "/shared_cpu_list")) Then Continue For
                    Dim kb = CLng(size.TrimEnd("K"c, "M"c))
                    total += If(size.EndsWith("M"), kb * 1024, kb)
                Next
            Next
            Return If(seen.Count = 0, Nothing, CObj(CUInt(total)))
        End Function

        ''' <summary>The PCI devices as (address folder, class, vendor id, device id).</summary>
        Private Function PciDevices() As List(Of String())
            Dim result As New List(Of String())
            If Not Directory.Exists("/sys/bus/pci/devices") Then Return result
            For Each device In Directory.GetDirectories("/sys/bus/pci/devices").OrderBy(Function(d) d)
                result.Add({device, Read(device & "/class"), Hex4(Read(device & "/vendor")), Hex4(Read(device & "/device"))})
            Next
            Return result
        End Function

        Private Function Hex4(id As String) As String
            Return If(id Is Nothing, "", id.Replace("0x", "").ToUpperInvariant())
        End Function

        ''' <summary>The vendor and device names from the pci.ids list, if the machine has one.</summary>
        Private Function PciName(vendor As String, device As String) As String
            For Each path In {"/usr/share/misc/pci.ids", "/usr/share/hwdata/pci.ids", "/usr/share/pci.ids"}
                If Not File.Exists(path) Then Continue For
                Dim vendorName As String = Nothing
                For Each line In File.ReadLines(path)
                    If vendorName Is Nothing Then
                        If line.StartsWith(vendor.ToLowerInvariant() & "  ") Then vendorName = line.Substring(6)
                    ElseIf line.StartsWith(vbTab & device.ToLowerInvariant() & "  ") Then
                        Return vendorName & " " & line.Substring(7)
                    ElseIf Not line.StartsWith(vbTab) AndAlso Not line.StartsWith("#") AndAlso line <> "" Then
                        Return vendorName
                    End If
                Next
                If vendorName IsNot Nothing Then Return vendorName
            Next
            Return Nothing
        End Function

        ''' <summary>The board's PCI host bridge (class 0600): primary bus PCI; an ISA bridge (0601) gives the secondary bus ISA.</summary>
        Private Function MotherboardDevice() As List(Of Dictionary(Of String, Object))
            Dim devices = PciDevices()
            Dim host = devices.FirstOrDefault(Function(d) d(1) IsNot Nothing AndAlso d(1).StartsWith("0x0600"))
            If host Is Nothing Then Return None()
            Dim isa = devices.Any(Function(d) d(1) IsNot Nothing AndAlso d(1).StartsWith("0x0601"))
            Return One(New Dictionary(Of String, Object) From {
                {"DeviceID", "PCI\VEN_" & host(2) & "&DEV_" & host(3)}, {"PrimaryBusType", "PCI"},
                {"SecondaryBusType", If(isa, "ISA", Nothing)}, {"Status", "OK"}})
        End Function

        ''' <summary>Every PCI display controller (class 03xx).</summary>
        Private Function VideoControllers() As List(Of Dictionary(Of String, Object))
            Dim result = None()
            For Each d In PciDevices().Where(Function(x) x(1) IsNot Nothing AndAlso x(1).StartsWith("0x03"))
                Dim pnp = "PCI\VEN_" & d(2) & "&DEV_" & d(3)
                result.Add(New Dictionary(Of String, Object) From {{"Name", If(PciName(d(2), d(3)), pnp)}})
            Next
            Return result
        End Function

        ''' <summary>The modes the connected outputs report in /sys/class/drm/card*-*/modes.</summary>
        Private Function VideoResolutions() As List(Of Dictionary(Of String, Object))
            Dim result = None()
            If Not Directory.Exists("/sys/class/drm") Then Return result
            For Each output In Directory.GetDirectories("/sys/class/drm", "card*-*")
                Dim modes = Read(output & "/modes")
                If modes Is Nothing Then Continue For
                For Each mode In modes.Split(CChar(vbLf))
                    Dim m = Text.RegularExpressions.Regex.Match(mode, "^(\d+)x(\d+)")
                    If m.Success Then result.Add(New Dictionary(Of String, Object) From {
                        {"HorizontalResolution", CUInt(m.Groups(1).Value)}, {"VerticalResolution", CUInt(m.Groups(2).Value)}})
                Next
            Next
            Return result
        End Function

        ''' <summary>The drives /proc/sys/dev/cdrom/info lists, with the SCSI data of /sys/block.</summary>
        Private Function CDROMDrives() As List(Of Dictionary(Of String, Object))
            Dim result = None()
            Dim info = Read("/proc/sys/dev/cdrom/info")
            If info Is Nothing Then Return result
            ' Each line is "label:<tab>value per drive", one column per drive.
            Dim rows As New Dictionary(Of String, String())
            For Each line In info.Split(CChar(vbLf))
                Dim colon = line.IndexOf(":"c)
                If colon > 0 Then rows(line.Substring(0, colon)) = line.Substring(colon + 1).Split({" "c, vbTab(0)}, StringSplitOptions.RemoveEmptyEntries)
            Next
            If Not rows.ContainsKey("drive name") Then Return result
            Dim mounts = If(Read("/proc/mounts"), "").Split(CChar(vbLf))
            For i = 0 To rows("drive name").Length - 1
                Dim col = i
                Dim dev = rows("drive name")(col)
                Dim sys = "/sys/block/" & dev & "/device"
                Dim vendor = Read(sys & "/vendor")
                Dim model = Read(sys & "/model")
                Dim caps = {"Can write CD-R", "Can write CD-RW", "Can read DVD", "Can write DVD-R", "Can write DVD-RAM"}.
                    Where(Function(c) rows.ContainsKey(c) AndAlso rows(c).Length > col AndAlso rows(c)(col) = "1").
                    Select(Function(c) c.Substring(c.LastIndexOf(" "c) + 1)).ToList()
                Dim mount = mounts.Select(Function(l) l.Split(" "c)).FirstOrDefault(Function(f) f.Length > 1 AndAlso f(0) = "/dev/" & dev)
                Dim serial = Read(sys & "/vpd_pg80")
                Dim scsi = If(Directory.Exists(sys & "/scsi_device"), Directory.GetDirectories(sys & "/scsi_device").Select(Function(d) Path.GetFileName(d)).FirstOrDefault(), Nothing)
                result.Add(New Dictionary(Of String, Object) From {
                    {"Name", String.Join(" ", {vendor, model}.Where(Function(s) s IsNot Nothing))}, {"Manufacturer", vendor},
                    {"Description", "CD-ROM-Laufwerk" & If(caps.Any(), " (" & String.Join(", ", caps) & ")", "")},
                    {"Drive", If(mount IsNot Nothing, mount(1), "/dev/" & dev)},
                    {"MediaLoaded", CLng(If(Read("/sys/block/" & dev & "/size"), "0")) > 0},
                    {"SerialNumber", If(serial IsNot Nothing AndAlso serial.Length > 4, serial.Substring(4).Trim(), Nothing)},
                    {"PNPDeviceID", If(vendor Is Nothing AndAlso model Is Nothing, Nothing,
                        ("SCSI\CDROM&VEN_" & vendor & "&PROD_" & model).Replace(" "c, "_"c) & If(scsi IsNot Nothing, "\" & scsi, ""))}})
            Next
            Return result
        End Function

        ''' <summary>Every ACPI thermal zone; WMI gives CurrentTemperature in tenths of a kelvin.</summary>
        Private Function ThermalZones() As List(Of Dictionary(Of String, Object))
            Dim result = None()
            If Not Directory.Exists("/sys/class/thermal") Then Return result
            For Each zone In Directory.GetDirectories("/sys/class/thermal", "thermal_zone*").OrderBy(Function(z) z)
                Dim milliCelsius = Read(zone & "/temp")
                If milliCelsius Is Nothing Then Continue For
                result.Add(New Dictionary(Of String, Object) From {{"CurrentTemperature", CUInt(Math.Round(CLng(milliCelsius) / 100 + 2731.5))}})
            Next
            Return result
        End Function

        ''' <summary>Every battery of /sys/class/power_supply, its status as WMI's BatteryStatus code.</summary>
        Private Function Batteries() As List(Of Dictionary(Of String, Object))
            Dim result = None()
            If Not Directory.Exists("/sys/class/power_supply") Then Return result
            Dim supplies = Directory.GetDirectories("/sys/class/power_supply")
            Dim onMains = supplies.Any(Function(s) Read(s & "/type") = "Mains" AndAlso Read(s & "/online") = "1")
            For Each supply In supplies.Where(Function(s) Read(s & "/type") = "Battery").OrderBy(Function(s) s)
                ' 1 discharging, 2 on mains and not charging, 3 fully charged, 6 charging, 10 undefined.
                Dim status As UShort
                Select Case Read(supply & "/status")
                    Case "Charging" : status = 6
                    Case "Discharging" : status = 1
                    Case "Full" : status = 3
                    Case "Not charging" : status = 2
                    Case Else : status = If(onMains, 2US, 10US)
                End Select
                Dim capacity = Read(supply & "/capacity")
                result.Add(New Dictionary(Of String, Object) From {
                    {"BatteryStatus", status},
                    {"EstimatedChargeRemaining", If(capacity Is Nothing, Nothing, CObj(CUShort(capacity)))}})
            Next
            Return result
        End Function

    End Module

End Namespace
