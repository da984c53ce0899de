' Shows a window of system information. On load, eleven background threads each query one group of
' values (computer, operating system, user, CPU, RAM, mainboard, BIOS, graphics, drives, network,
' printers). Each thread hands its results to the UI thread through BeginInvokeWhileOpen. A timer
' then refreshes the changing values (CPU and RAM load, battery, connection, lock keys) on every
' tick. Combo boxes pick a drive, a network adapter or a product version and fill their detail
' boxes on selection. Installed programs are read from the registry's Uninstall keys, and a
' context menu runs a program's uninstall command and then rebuilds that list.
Imports System.Threading
Imports TweakUtils
Imports System.ServiceProcess
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.WindowsAPICodePack.Shell.PropertySystem

Namespace TweakUtils
Partial Public Class Form2
    Inherits UIFramework.Form

    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Read by Timer1_Tick on every tick. For a rate counter the first NextValue after creation
    ''' returns 0, so the first tick shows 0 % load.
    ''' </summary>
    Friend WithEvents CPUCounter As System.Diagnostics.PerformanceCounter
    Friend WithEvents MetroProgress1 As UIFramework.Progressbar
    Friend WithEvents MetroProgress2 As UIFramework.Progressbar
    Friend WithEvents MetroProgress3 As UIFramework.Progressbar
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DetailsAnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Clicking this item runs the selected program's stored uninstall command (see
    ''' DeinstallierenToolStripMenuItem_Click).
    ''' </summary>
    Friend WithEvents DeinstallierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ' One worker per information group (see GetInformation); background threads do not keep the program alive.
    Private ComputerThread As New Thread(AddressOf ComputerInfo) With {.IsBackground = True}
    Private OSThread As New Thread(AddressOf OSInfo) With {.IsBackground = True}
    Private UserThread As New Thread(AddressOf UserInfo) With {.IsBackground = True}
    Private CPUThread As New Thread(AddressOf CPUInfo) With {.IsBackground = True}
    Private RAMThread As New Thread(AddressOf RAMInfo) With {.IsBackground = True}
    Private MotherboardThread As New Thread(AddressOf MotherboardInfo) With {.IsBackground = True}
    Private BIOSThread As New Thread(AddressOf BIOSInfo) With {.IsBackground = True}
    Private GraphicThread As New Thread(AddressOf GraphicInfo) With {.IsBackground = True}
    Private DriveThread As New Thread(AddressOf DriveInfo) With {.IsBackground = True}
    Private NetworkThread As New Thread(AddressOf NetworkInfo) With {.IsBackground = True}
    Private PrinterThread As New Thread(AddressOf PrinterInfo) With {.IsBackground = True}

    ''' <summary>
    ''' A Thread object can be started only once, so this may run only once per window; Form2_Load
    ''' is its caller. The workers finish in any order, which is harmless because each one writes
    ''' only its own controls.
    ''' </summary>
    Private Sub GetInformation()

        ComputerThread.Start()
        OSThread.Start()
        UserThread.Start()
        CPUThread.Start()
        RAMThread.Start()
        MotherboardThread.Start()
        BIOSThread.Start()
        GraphicThread.Start()
        DriveThread.Start()
        NetworkThread.Start()
        PrinterThread.Start()

    End Sub

    ''' <summary>
    ''' The workers show their values through this. A window closed before a lookup ends has no
    ''' handle left, so BeginInvoke throws InvalidOperationException: the values are dropped.
    ''' </summary>
    Private Sub BeginInvokeWhileOpen(Values As Action)
        Try
            ' BeginInvoke queues the delegate on the UI thread and returns at once, so the worker
            ' ends without waiting for the controls to update.
            Me.BeginInvoke(Values)
        Catch ex As InvalidOperationException
        End Try
    End Sub

    ''' <summary>
    ''' Every worker follows the same pattern: all slow queries run here on the background thread
    ''' into locals, then one delegate copies the locals into controls, since controls may only be
    ''' touched on the UI thread.
    ''' </summary>
    Private Sub ComputerInfo()

        ' Computer Information
        Dim ComputerName As String = Computer.DeviceName
        Dim ComputerFamily As String = Computer.DeviceFamily
        Dim ComputerManufacturer As String = Computer.DeviceManufacturer
        Dim ComputerGUID As String = Computer.UniversallyUniqueIdentifier
        Dim ComputerPCName As String = Computer.Name
        Dim ComputerDescription As String = Computer.Description
        Dim ComputerPicture As Image = Computer.ManufacturerPicture

        ' The lambda captures the finished locals, so the UI thread only assigns values and never
        ' waits on a query.
        BeginInvokeWhileOpen(New Action(Sub()
            TextBox1.Text = ComputerName
            TextBox2.Text = ComputerFamily
            TextBox3.Text = ComputerManufacturer
            TextBox4.Text = ComputerGUID
            TextBox5.Text = ComputerPCName
            TextBox6.Text = ComputerDescription
            PictureBox1.Image = ComputerPicture
        End Sub))

    End Sub

    Private Sub OSInfo()

        ' OS Information
        Dim OSName As String = OS.Name
        Dim OSVersion As String = OS.NTVersion
        Dim OSPrettyVersion As String = OS.Version
        Dim OSCodename As String = OS.Codename
        Dim OSArchitecture As String = OS.Architecture
        Dim OSPlatform As String = OS.Platform
        Dim OSProductKey As String = OS.WindowsProductKey
        Dim OSProductID As String = OS.ProductID
        Dim OSBootMode As String = OS.BootMode
        Dim OSLogo As Image = OS.Logo

        BeginInvokeWhileOpen(New Action(Sub()
            TextBox7.Text = OSName
            TextBox8.Text = OSVersion
            TextBox9.Text = OSPrettyVersion
            TextBox10.Text = OSCodename
            TextBox11.Text = OSArchitecture
            TextBox12.Text = OSPlatform
            TextBox13.Text = OSProductKey
            TextBox14.Text = OSProductID
            TextBox15.Text = OSBootMode
            PictureBox2.Image = OSLogo
        End Sub))

    End Sub


    Private Sub UserInfo()

        ' User Information
        Dim UserName As String = User.Name
        Dim UserDomain As String = User.Domain
        Dim UserGroup As String = User.Group

        BeginInvokeWhileOpen(New Action(Sub()
            Label16.Text = UserName
            Label17.Text = UserDomain
            Label18.Text = UserGroup
        End Sub))

    End Sub

    Private Sub CPUInfo()

        ' CPU Information
        Dim CPUName As String = CPU.Name
        Dim CPUSpeed As String = CPU.ClockSpeed
        Dim CPULogical As String = CPU.LogicalProcessors.ToString
        Dim CPUCores As String = CPU.Cores.ToString
        Dim CPUL2Size As String = CPU.L2CacheSize.ToString
        Dim CPUL2Speed As String = CPU.L2CacheSpeed.ToString
        Dim CPUL3Size As String = CPU.L3CacheSize.ToString
        Dim CPUL3Speed As String = CPU.L3CacheSpeed.ToString
        Dim CPUPicture As Image = CPU.Picture

        BeginInvokeWhileOpen(New Action(Sub()
            TextBox16.Text = CPUName
            TextBox17.Text = CPUSpeed
            TextBox19.Text = CPULogical
            TextBox66.Text = CPUCores
            ' Size and speed carry their units; a speed the machine does not report stays out.
            TextBox67.Text = CPUL2Size & If(CPUL2Speed = "", "", ", " & CPUL2Speed)
            TextBox68.Text = CPUL3Size & If(CPUL3Speed = "", "", ", " & CPUL3Speed)
            PictureBox4.Image = CPUPicture
        End Sub))

    End Sub


    Private Sub RAMInfo()

        ' RAM Information
        Dim PhysicalRAM As String = RAM.PhysicalRAM(Windows.InfoType.Normal) & " MB"
        Dim VirtualRAM As String = RAM.VirtualRAM(Windows.InfoType.Normal) & " MB"

        BeginInvokeWhileOpen(New Action(Sub()
            TextBox20.Text = PhysicalRAM
            TextBox22.Text = VirtualRAM
        End Sub))

    End Sub

    Private Sub MotherboardInfo()

        ' Motherboard Information
        Dim MotherboardName As String = Motherboard.Name
        Dim MotherboardID As String = Motherboard.DeviceID
        Dim MotherboardPrimaryBus As String = Motherboard.PrimaryBusType
        Dim MotherboardSecondaryBus As String = Motherboard.SecondaryBusType
        Dim MotherboardStatus As String = Motherboard.Status

        BeginInvokeWhileOpen(New Action(Sub()
            TextBox24.Text = MotherboardName
            TextBox25.Text = MotherboardID
            TextBox26.Text = MotherboardPrimaryBus
            TextBox27.Text = MotherboardSecondaryBus
            TextBox28.Text = MotherboardStatus
        End Sub))

    End Sub

    Private Sub BIOSInfo()

        ' BIOS Information
        Dim BIOSName As String = BIOS.Name
        Dim BIOSVersion As String = BIOS.Version
        Dim BIOSSerialNumber As String = BIOS.SerialNumber
        Dim BIOSManufacturer As String = BIOS.Manufacturer
        Dim BIOSReleaseDate As String = BIOS.ReleaseDate

        BeginInvokeWhileOpen(New Action(Sub()
            TextBox29.Text = BIOSName
            TextBox30.Text = BIOSVersion
            TextBox31.Text = BIOSSerialNumber
            TextBox32.Text = BIOSManufacturer
            TextBox33.Text = BIOSReleaseDate
        End Sub))

    End Sub

    Private Sub GraphicInfo()

        ' Graphic Information
        Dim GraphicName As String = Graphic.Name
        Dim GraphicScreens As String = Graphic.Screens.ToString
        Dim GraphicPrimaryResolution As String = Graphic.Resolution
        Dim GraphicColorDepth As String = Graphic.ColorDepth.ToString
        Dim GraphicVideoCards As String = Graphic.VideoCards
        ' ToArray builds the list on the worker, so the delegate only adds finished strings to
        ' ComboBox1.
        Dim GraphicSupportedResultions() As String = Graphic.SupportedResolutions.ToArray

        BeginInvokeWhileOpen(New Action(Sub()
            TextBox34.Text = GraphicName
            TextBox35.Text = GraphicScreens
            TextBox36.Text = GraphicPrimaryResolution
            TextBox37.Text = GraphicColorDepth & " Bit"
            TextBox65.Text = GraphicVideoCards
            ComboBox1.Items.AddRange(GraphicSupportedResultions)
            ' Selects the list entry whose text equals the primary resolution, so the combo opens
            ' on the current mode.
            ComboBox1.SelectedItem = GraphicPrimaryResolution
        End Sub))

    End Sub


    Private Sub DriveInfo()

        ' Drive Information
        Dim Drive() As Drives.Drive = Drives.Drives.ToArray

        ' CD-DVD-BD Drives
        Dim CDDVDBDName As String = CDDVDBD.Name
        Dim CDDVDBDDescription As String = CDDVDBD.Description
        Dim CDDVDBDDrive As String = CDDVDBD.Drive
        Dim CDDVDBDMediaLoaded As String = CDDVDBD.MediaLoaded.ToString
        Dim CDDVDBDSerialNumber As String = CDDVDBD.SerialNumber
        Dim CDDVDBDPNPID As String = CDDVDBD.ID
        Dim CDDVDBDManufacturer As String = CDDVDBD.Manufacturer

        BeginInvokeWhileOpen(New Action(Sub()
            ' Same order as Drives, so ComboBox2's index is the index Drives takes.
            ComboBox2.Items.AddRange(Drive)
            ' Setting the index raises ComboBox2_SelectedIndexChanged, which fills the drive boxes
            ' for the first drive. With no drives nothing is selected and those boxes stay empty.
            If ComboBox2.Items.Count > 0 Then ComboBox2.SelectedIndex = 0
            TextBox44.Text = CDDVDBDName
            TextBox45.Text = CDDVDBDDescription
            TextBox46.Text = CDDVDBDDrive
            TextBox47.Text = CDDVDBDMediaLoaded
            TextBox48.Text = CDDVDBDSerialNumber
            TextBox49.Text = CDDVDBDPNPID
            TextBox50.Text = CDDVDBDManufacturer
        End Sub))

    End Sub


    Private Sub NetworkInfo()

        ' Network Information
        Dim NetworkLocalIP As String = Network.LocalIP
        ' This call waits for a network reply, which is one reason it runs on a worker;
        ' Button1_Click repeats only this lookup.
        Dim NetworkPublicIP As String = Network.PublicIP
        Dim NetworkAdapters() As String = Network.Adapters.ToArray


        BeginInvokeWhileOpen(New Action(Sub()
            TextBox51.Text = NetworkLocalIP
            TextBox52.Text = NetworkPublicIP
            ComboBox4.Items.AddRange(NetworkAdapters)
            ' As with ComboBox2, selecting index 0 raises ComboBox4_SelectedIndexChanged, so the
            ' first adapter's details appear without a click.
            If ComboBox4.Items.Count > 0 Then ComboBox4.SelectedIndex = 0
        End Sub))

    End Sub

    Private Sub PrinterInfo()

        ' Printer Information
        Dim Settings As New Drawing.Printing.PrinterSettings
        Dim MainPrinter As String = Settings.PrinterName
        Dim Printers() As String = Printer.Printers.ToArray


        BeginInvokeWhileOpen(New Action(Sub()
            TextBox59.Text = MainPrinter
            ListBox3.Items.AddRange(Printers)
        End Sub))

    End Sub

    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, so this handler sets controls directly without
    ''' BeginInvoke. Every value is queried again on each tick.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' CPU Temp
        TextBox18.Text = CPU.Temperature

        ' CPU Usage
        Dim CurrentCPUUsage As Double = Math.Round(CPUCounter.NextValue, 1)
        MetroProgress1.Value = CInt(CurrentCPUUsage)
        Label23.Text = CurrentCPUUsage & " %"

        ' RAM Usage
        Dim CurrentRAMUsed As Long = CLng(RAM.UsedRAM / RAM.PhysicalRAM(Windows.InfoType.Normal) * 100)
        MetroProgress2.Value = CurrentRAMUsed
        Label28.Text = CurrentRAMUsed & " %"
        TextBox21.Text = RAM.PhysicalRAM(Windows.InfoType.Free) & " MB"
        TextBox23.Text = RAM.VirtualRAM(Windows.InfoType.Free) & " MB"
        Label29.Text = RAM.UsedRAM & " MB von " & RAM.PhysicalRAM(Windows.InfoType.Normal) & " MB werden verwendet"

        ' Battery Percentage
        MetroProgress3.Value = CLng(Battery.Charge)
        Label46.Text = Battery.Charge & " %"

        ' Power Line Status
        If Battery.PowerLineStatus = Windows.PowerLineStatus.Online Then
            TextBox38.Text = "Netzbetrieb, wird aufgeladen ..."
            PictureBox5.Image = My.Resources.Battery_Line_Full
        ElseIf Battery.PowerLineStatus = Windows.PowerLineStatus.Offline Then
            TextBox38.Text = "Netzbetrieb"
            PictureBox5.Image = My.Resources.Battery_Line
        ElseIf Battery.PowerLineStatus = Windows.PowerLineStatus.Battery Then
            TextBox38.Text = "Akkubetrieb"
            PictureBox5.Image = My.Resources.Battery_Full
        End If

        ' Internet Connection State
        If Network.ConnectedToInternet = True Then
            TextBox53.Text = "Verbindung hergestellt"
        ElseIf Network.ConnectedToInternet = False Then
            TextBox53.Text = "Verbindung nicht hergestellt"
        End If

        ' Lock Buttons
        TextBox54.Text = Keyboard.CapsLock.ToString
        TextBox55.Text = Keyboard.ScrollLock.ToString
        TextBox56.Text = Keyboard.AltKeyDown.ToString
        TextBox57.Text = Keyboard.CtrlKeyDown.ToString
        TextBox58.Text = Keyboard.ShiftKeyDown.ToString

    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Glass Effekt
        If My.Settings.GlassDesign = True Then
            GlassEnabled = True
        End If

        ' The workers are started before the timer; the tick does not use their results, so the
        ' two run independently.
        GetInformation()
        Timer1.Enabled = True

        ' Setting the index raises ComboBox3_SelectedIndexChanged, which reads the first version's
        ' registration at once.
        ComboBox3.SelectedIndex = 0

        ' Programme
        ListView1.Columns.Add("Name", 230)
        ListView1.Columns.Add("Herausgeber", 140)
        ListView1.Columns.Add("Version", 90)
        ListView1.Columns.Add("Größe", 65)
        ' Set before filling, so items are placed in order of their first column as ListPrograms
        ' adds them.
        ListView1.Sorting = SortOrder.Ascending
        ListPrograms()

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged

        ' The index matches Drives because DriveInfo filled ComboBox2 from Drives.Drives in the
        ' same order.
        Dim DriveIndex As Integer = ComboBox2.SelectedIndex

        TextBox39.Text = Drives.Name(DriveIndex)
        TextBox40.Text = Drives.Capacity(DriveIndex, True)
        TextBox41.Text = Drives.FreeSpace(DriveIndex, True)
        TextBox42.Text = Drives.Format(DriveIndex)
        TextBox43.Text = Drives.Type(DriveIndex).ToString

    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged

        ' Network.Adapters lists the same interfaces in the same order, so the index finds the adapter.
        Dim Adapter = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()(ComboBox4.SelectedIndex)
        ' Select is lazy, so the address strings are only built when String.Join below walks them.
        Dim Addresses = Adapter.GetIPProperties().UnicastAddresses.Select(Function(a) a.Address.ToString)

        ' PhysicalAddress.ToString gives the MAC as hex digits without separators.
        TextBox64.Text = "Name: " & Adapter.Name & vbCrLf &
            "Beschreibung: " & Adapter.Description & vbCrLf &
            "Typ: " & Adapter.NetworkInterfaceType.ToString & vbCrLf &
            "Status: " & Adapter.OperationalStatus.ToString & vbCrLf &
            "MAC-Adresse: " & Adapter.GetPhysicalAddress().ToString & vbCrLf &
            "IP-Adressen: " & String.Join(", ", Addresses)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The lookup waits for the network, so it runs beside the UI like NetworkInfo.
        Dim PublicIPThread As New Thread(Sub()
                                             Dim NetworkPublicIP As String = Network.PublicIP
                                             BeginInvokeWhileOpen(New Action(Sub() TextBox52.Text = NetworkPublicIP))
                                         End Sub) With {.IsBackground = True}
        PublicIPThread.Start()

    End Sub

    ''' <summary>
    ''' Office 2007, 2010 and 2013 (versions 12.0, 14.0, 15.0) register each installed product in a subkey named by
    ''' its product code under SOFTWARE\Microsoft\Office\version\Registration.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged

        ' Both arrays follow the combo's order, so index 0, 1 and 2 choose the version string and
        ' its matching image together.
        Dim Version As String = {"12.0", "14.0", "15.0"}(ComboBox3.SelectedIndex)
        PictureBox7.Image = {My.Resources.Microsoft_Office_2007, My.Resources.Microsoft_Office_2010, My.Resources.Microsoft_Office_2013}(ComboBox3.SelectedIndex)
        ' The boxes are reset first, so a product found for the previous choice does not remain
        ' when the new version has none.
        TextBox60.Text = "Nicht installiert"
        TextBox61.Text = ""
        TextBox62.Text = ""
        TextBox63.Text = ""

        Using Registration = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Office\" & Version & "\Registration")
            ' No registration key for this version leaves the reset values: "Nicht installiert"
            ' and empty boxes.
            If Registration Is Nothing Then Exit Sub
            For Each ProductCode In Registration.GetSubKeyNames()
                Using Product = Registration.OpenSubKey(ProductCode)
                    ' Subkeys without a ProductName are skipped; the first subkey that has one is
                    ' shown and Exit For stops the search, so any further products of the same
                    ' version are not listed.
                    If Product.GetValue("ProductName") Is Nothing Then Continue For
                    TextBox60.Text = CStr(Product.GetValue("ProductName"))
                    ' The Uninstall entry uses the same product code as its subkey name, and its
                    ' DisplayVersion goes to OfficeServicePack. A missing DisplayVersion value
                    ' gives the default "", which OfficeServicePack turns into "".
                    TextBox61.Text = OfficeServicePack(Version, CStr(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\" & ProductCode, "DisplayVersion", "")))
                    TextBox62.Text = CStr(Product.GetValue("ProductID", ""))
                    ' Office keeps its key encoded like Windows does.
                    TextBox63.Text = Windows.Information.OS.DecodeProductKey(TryCast(Product.GetValue("DigitalProductID"), Byte()))
                    Exit For
                End Using
            Next
        End Using

    End Sub

    ''' <summary>
    ''' The service pack from the build of the installed version (e.g. 14.0.7015.1000): each service pack raised the
    ''' build to a known number. "" when the version is unknown.
    ''' </summary>
    Private Shared Function OfficeServicePack(Version As String, DisplayVersion As String) As String

        ' The third dot-separated part is the build number; anything with fewer parts or a
        ' non-numeric build returns "".
        Dim Parts = DisplayVersion.Split("."c)
        Dim Build As Integer
        If Parts.Length < 3 OrElse Not Integer.TryParse(Parts(2), Build) Then Return ""
        ' The threshold list is chosen by version; any version other than 12.0 and 14.0 uses the
        ' last list, which covers 15.0, the only other value ComboBox3 supplies.
        Dim FirstBuilds As Integer() = If(Version = "12.0", {6213, 6425, 6607}, If(Version = "14.0", {6029, 7015}, {4569}))
        ' The level is how many thresholds the build reaches. For example, version 14.0 with build
        ' 7015 reaches both 6029 and 7015, giving "Service Pack 2"; build 5000 reaches none and
        ' gives "Kein Service Pack".
        Dim Level = FirstBuilds.Count(Function(b) Build >= b)
        Return If(Level = 0, "Kein Service Pack", "Service Pack " & Level)

    End Function

    ''' <summary>
    ''' Lists the installed programs as Windows keeps them for "Programme und Features": one subkey per program under
    ''' the Uninstall key of the machine and of the user. Entries without a name and Windows' own components
    ''' (SystemComponent = 1) are left out; each item keeps its uninstall command in Tag.
    ''' </summary>
    Private Sub ListPrograms()

        ' The list is cleared first, so the reload after an uninstall does not add every program a
        ' second time.
        ListView1.Items.Clear()
        ' A program registered under both roots appears twice, because nothing merges the two
        ' roots.
        For Each Root In {Microsoft.Win32.Registry.LocalMachine, Microsoft.Win32.Registry.CurrentUser}
            Using Uninstall = Root.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall")
                If Uninstall Is Nothing Then Continue For
                For Each ProgramKey In Uninstall.GetSubKeyNames()
                    Using Program = Uninstall.OpenSubKey(ProgramKey)
                        Dim DisplayName As String = CStr(Program.GetValue("DisplayName", ""))
                        ' The Continue For leaves the Using block, so the subkey is still closed
                        ' for skipped entries.
                        If DisplayName = "" OrElse CInt(Program.GetValue("SystemComponent", 0)) = 1 Then Continue For
                        Dim Item = ListView1.Items.Add(DisplayName)
                        Item.SubItems.Add(CStr(Program.GetValue("Publisher", "")))
                        Item.SubItems.Add(CStr(Program.GetValue("DisplayVersion", "")))
                        ' EstimatedSize is kept in KB.
                        Dim Size As Long = CLng(Program.GetValue("EstimatedSize", 0))
                        ' For example, 51200 KB gives Math.Round(51200 / 1024, 1) = 50, shown as
                        ' "50 MB". A missing size or 0 leaves the cell empty.
                        Item.SubItems.Add(If(Size > 0, Math.Round(Size / 1024, 1) & " MB", ""))
                        ' This is the only link between an item and its command;
                        ' DeinstallierenToolStripMenuItem_Click reads it back from Tag.
                        Item.Tag = CStr(Program.GetValue("UninstallString", ""))
                    End Using
                Next
            End Using
        Next

    End Sub

    Private Sub DeinstallierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeinstallierenToolStripMenuItem.Click

        ' Only the first selected item is uninstalled; with nothing selected the click does
        ' nothing.
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        Dim UninstallString As String = CStr(ListView1.SelectedItems(0).Tag)
        If UninstallString = "" Then
            MessageBox.Show("Für dieses Programm ist kein Deinstallationsbefehl eingetragen.", "Deinstallieren", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            ' Shell takes the command line as Windows stores it (a path, quoted or not, and its arguments) and waits
            ' until the uninstaller has finished, so the list below no longer shows the program.
            Shell(UninstallString, AppWinStyle.NormalFocus, True)
        Catch ex As IO.FileNotFoundException
            ' Only a missing program file is caught and shown; the list is reloaded afterwards in
            ' either case.
            MessageBox.Show(ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Reloading from the registry drops a program whose uninstaller removed its entry and
        ' keeps one whose uninstall was cancelled.
        ListPrograms()

    End Sub

    Private Sub DetailsAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DetailsAnzeigenToolStripMenuItem.Click

        ' Form8's measuring thread starts only once, so every showing needs a new window.
        Dim Details As New Form8
        ' The window is shown without an owner and is not awaited, so several detail windows can
        ' be open at once.
        Details.Show()

    End Sub

End Class
End Namespace
