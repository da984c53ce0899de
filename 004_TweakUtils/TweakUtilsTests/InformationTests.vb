Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports TweakUtils
Imports Xunit

' Windows.Information against what this machine reports, through the objects the forms use.
Public Class InformationTests
    Private Shared ReadOnly MB As ULong = 1024UL * 1024UL

    ''' <summary>The contents of a /sys or /proc file, "" where the machine has none.</summary>
    Private Shared Function Sys(path As String) As String
        Try
            Return File.ReadAllText(path).Trim()
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
            Return ""
        End Try
    End Function

    <Fact>
    Public Sub OverviewShowsThisMachine()
        Dim info As New Microsoft.VisualBasic.Devices.ComputerInfo
        Dim productName = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "ProductName", Nothing)
        Assert.Equal(If(productName, info.OSFullName), Operating_System.Name)
        Assert.Equal(Environment.MachineName, Computer.Name)
        Assert.Equal(Environment.UserName, User.Name)
        Assert.Equal(Screen.PrimaryScreen.Bounds.Width & " x " & Screen.PrimaryScreen.Bounds.Height, Graphic.Resolution)
        Assert.Equal(NetworkInterface.GetIsNetworkAvailable(), Network.ConnectedToInternet)
        ' Megabyte, MB and Normal all ask for the total.
        For Each type In {Windows.InfoType.Megabyte, Windows.InfoType.MB, Windows.InfoType.Normal}
            Assert.Equal(CLng(info.TotalPhysicalMemory \ MB), RAM.PhysicalRAM(type))
        Next
    End Sub

    <Fact>
    Public Sub RamInUseIsTotalLessFree()
        Dim info As New Microsoft.VisualBasic.Devices.ComputerInfo
        Assert.InRange(RAM.PhysicalRAM(Windows.InfoType.Free), CLng(info.AvailablePhysicalMemory \ MB) - 64, CLng(info.AvailablePhysicalMemory \ MB) + 64)
        Assert.InRange(RAM.UsedRAM, RAM.PhysicalRAM(Windows.InfoType.Normal) - RAM.PhysicalRAM(Windows.InfoType.Free) - 64, RAM.PhysicalRAM(Windows.InfoType.Normal) - RAM.PhysicalRAM(Windows.InfoType.Free) + 64)
        Assert.Equal(CLng(info.TotalVirtualMemory \ MB), RAM.VirtualRAM(Windows.InfoType.Normal))
    End Sub

    <Fact>
    Public Sub ProcessorMatchesCpuinfo()
        Dim cpuinfo = File.ReadAllText("/proc/cpuinfo").Split({vbLf & vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Dim field = Function(block As String, name As String) Regex.Match(block, "^" & name & "\s*:\s*(.*)$", RegexOptions.Multiline).Groups(1).Value.Trim()
        Assert.Equal(Environment.ProcessorCount, CPU.LogicalProcessors)
        Assert.Equal(field(cpuinfo(0), "model name"), CPU.Name)
        Assert.Equal(cpuinfo.Select(Function(b) field(b, "physical id") & "/" & field(b, "core id")).Distinct().Count(), CPU.Cores)
        Assert.Matches("^\d+ MHz$", CPU.ClockSpeed)
        Assert.Matches("^(\d+ KB)?$", CPU.L2CacheSize)
        ' No cache speeds on Linux: empty, not a made-up number.
        Assert.Equal("", CPU.L2CacheSpeed)
        Dim zone = Sys("/sys/class/thermal/thermal_zone0/temp")
        If zone = "" Then
            Assert.Equal("", CPU.Temperature)
        Else
            Assert.InRange(Double.Parse(CPU.Temperature.Replace(" °C", "")), CLng(zone) / 1000 - 0.2, CLng(zone) / 1000 + 0.2)
        End If
    End Sub

    <Fact>
    Public Sub DrivesListDriveInfosDrivesAndTheirSizes()
        Dim expected = DriveInfo.GetDrives()
        Assert.Equal(expected.Select(Function(d) d.Name), Drives.Drives.Select(Function(d) d.ToString))
        Dim i = Array.FindIndex(expected, Function(d) d.IsReady)
        Assert.Equal(expected(i).Name, Drives.Name(i))
        Assert.Equal(expected(i).TotalSize.ToString, Drives.Capacity(i, False))
        Assert.Equal(expected(i).DriveFormat, Drives.Format(i))
        Assert.Equal(expected(i).DriveType, Drives.Type(i))
        ' With unit: the largest unit that keeps the number at 1 or more, rounded to two places.
        Dim m = Regex.Match(Drives.Capacity(i, True), "^([\d.,]+) (Bytes|KB|MB|GB|TB)$")
        Assert.True(m.Success)
        Dim scale = Math.Pow(1024, Array.IndexOf({"Bytes", "KB", "MB", "GB", "TB"}, m.Groups(2).Value))
        Assert.InRange(Double.Parse(m.Groups(1).Value), 1, 1024)
        Assert.InRange(Double.Parse(m.Groups(1).Value) * scale, expected(i).TotalSize - scale / 100, expected(i).TotalSize + scale / 100)
        Assert.InRange(CLng(Drives.FreeSpace(i, False)), expected(i).AvailableFreeSpace - 100 * MB, expected(i).AvailableFreeSpace + 100 * MB)
    End Sub

    <Fact>
    Public Sub GraphicShowsTheScreens()
        Assert.Equal(Screen.AllScreens.Length, Graphic.Screens)
        Assert.Equal(Screen.PrimaryScreen.BitsPerPixel, Graphic.ColorDepth)
        Assert.Contains(Graphic.Resolution, Graphic.SupportedResolutions)
        Assert.Equal(Graphic.SupportedResolutions.Distinct().Count(), Graphic.SupportedResolutions.Count)
    End Sub

    ' Values Windows keeps only in WMI come from the machine's firmware tables and devices, or stay empty.
    <Fact>
    Public Sub WmiValuesComeFromTheMachine()
        Dim dmi = "/sys/class/dmi/id/"
        Assert.Equal(Sys(dmi & "sys_vendor"), Computer.DeviceManufacturer)
        Assert.Equal(Sys(dmi & "product_name"), Computer.DeviceName)
        Assert.Equal(Sys(dmi & "bios_vendor"), BIOS.Manufacturer)
        Assert.Equal((Sys(dmi & "board_vendor") & " " & Sys(dmi & "board_name")).Trim(), Motherboard.Name)
        Assert.Equal(Sys("/proc/sys/dev/cdrom/info").Contains("drive name:"), CDDVDBD.Name <> "")
        Dim batteries = If(Directory.Exists("/sys/class/power_supply"), Directory.GetDirectories("/sys/class/power_supply"), {}).
            Where(Function(s) Sys(s & "/type") = "Battery").OrderBy(Function(s) s).ToList()
        If batteries.Count = 0 Then
            ' No battery: the machine runs on mains.
            Assert.Equal(0, Battery.Charge)
            Assert.Equal(Windows.PowerLineStatus.Offline, Battery.PowerLineStatus)
        Else
            Assert.Equal(CInt(Sys(batteries(0) & "/capacity")), Battery.Charge)
        End If
    End Sub

    <Fact>
    Public Sub PublicIPAsksTheServiceThroughTheProxy()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim requestLine As String = Nothing
        Dim server = Task.Run(Sub()
                                  Using client = listener.AcceptTcpClient(), stream = client.GetStream(), reader As New StreamReader(stream)
                                      requestLine = reader.ReadLine()
                                      Do While reader.ReadLine() <> ""
                                      Loop
                                      Dim response = Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Length: 12" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & "203.0.113.7" & vbLf)
                                      stream.Write(response, 0, response.Length)
                                  End Using
                              End Sub)
        Dim saved = WebRequest.DefaultWebProxy
        Try
            ' What http_proxy gives the program at run time.
            WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port)
            Assert.Equal("203.0.113.7", Network.PublicIP)
            server.Wait()
            Assert.StartsWith("GET http://", requestLine)
            ' Nobody answers: no address.
            listener.Stop()
            Assert.Equal("", Network.PublicIP)
        Finally
            WebRequest.DefaultWebProxy = saved
            listener.Stop()
        End Try
    End Sub

    ' Keys encoded independently: a Windows 7 key, and a Windows 8 key whose N stands at place 5.
    <Theory>
    <InlineData("FJ82H-XT6CR-J8D7P-XQJJ2-GPDD4", New Byte() {195, 170, 191, 166, 91, 186, 24, 184, 135, 142, 137, 210, 78, 216, 0})>
    <InlineData("VK7JG-NPHTM-C97JM-9MPGT-3V66T", New Byte() {236, 12, 0, 0, 0, 0, 168, 210, 123, 110, 137, 129, 79, 109, 9})>
    Public Sub ProductKeyIsDecodedFromDigitalProductId(key As String, keyBytes As Byte())
        Dim digitalProductId(163) As Byte
        keyBytes.CopyTo(digitalProductId, 52)
        Assert.Equal(key, Windows.Information.OS.DecodeProductKey(digitalProductId))
    End Sub
End Class
