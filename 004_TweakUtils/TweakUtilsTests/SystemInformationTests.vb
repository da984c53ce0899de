Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Threading
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports TweakUtils
Imports Xunit
Imports Xunit.Abstractions
Imports Xunit.Sdk

<Assembly: TestFramework("TweakUtilsTests.IsolatedRegistry", "TweakUtilsTests")>

''' <summary>
''' Runs before any test: Mono keeps HKLM and HKCR under MONO_REGISTRY_PATH (by default /etc/mono/registry) and reads
''' the variable once, at the first registry access, so the tests get a fresh store in their output folder here.
''' (HKCU follows HOME, which Mono reads at its start: the tests only read HKCU.)
''' </summary>
Public Class IsolatedRegistry
    Inherits XunitTestFramework

    Public Sub New(messageSink As IMessageSink)
        MyBase.New(messageSink)
        Dim store = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "registry")
        If Directory.Exists(store) Then Directory.Delete(store, True)
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", store)
    End Sub
End Class

' Form1's overview and Form2's system information, as the user opens them.
Public Class SystemInformationTests
    Implements IDisposable

    Private Const Uninstall As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\"
    Private ReadOnly Server As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly SavedProxy As IWebProxy = WebRequest.DefaultWebProxy

    ' The public-IP lookup reaches its service only through a proxy on 127.0.0.1 that answers every request.
    Public Sub New()
        Server.Start()
        Dim serving As New Thread(Sub()
                                      Do
                                          Try
                                              Using client = Server.AcceptTcpClient(), stream = client.GetStream(), reader As New StreamReader(stream)
                                                  Do While reader.ReadLine() <> ""
                                                  Loop
                                                  Dim answer = Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Length: 11" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & "203.0.113.7")
                                                  stream.Write(answer, 0, answer.Length)
                                              End Using
                                          Catch ex As Exception
                                              Return
                                          End Try
                                      Loop
                                  End Sub) With {.IsBackground = True}
        serving.Start()
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & CType(Server.LocalEndpoint, IPEndPoint).Port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WebRequest.DefaultWebProxy = SavedProxy
        Server.Stop()
    End Sub

    Private Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim watch = Stopwatch.StartNew()
        Do Until condition()
            Assert.True(watch.Elapsed < TimeSpan.FromSeconds(60), "timed out")
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Shows Form2 and waits until its eleven workers have ended and their values are shown.</summary>
    Private Shared Function ShowForm2(Optional form As Form2 = Nothing) As Form2
        form = If(form, New Form2)
        form.Show()
        For Each worker In GetType(Form2).GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(f) f.FieldType Is GetType(Thread))
            CType(worker.GetValue(form), Thread).Join()
        Next
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub Form2ThreadsAndTimerFillTheTabs()
        Using form = ShowForm2()
            Assert.Equal({Computer.DeviceName, Computer.Name}, {form.TextBox1.Text, form.TextBox5.Text})
            Assert.Equal({OS.Name, OS.NTVersion, OS.Architecture}, {form.TextBox7.Text, form.TextBox8.Text, form.TextBox11.Text})
            Assert.Equal(User.Name, form.Label16.Text)
            Assert.Equal({CPU.Name, CPU.ClockSpeed, Environment.ProcessorCount.ToString, CPU.Cores.ToString}, {form.TextBox16.Text, form.TextBox17.Text, form.TextBox19.Text, form.TextBox66.Text})
            ' L2 cache: size and unit, no speed on this machine.
            Assert.Equal(CPU.L2CacheSize, form.TextBox67.Text)
            Assert.Equal(RAM.PhysicalRAM(Windows.InfoType.Normal) & " MB", form.TextBox20.Text)
            Assert.Equal(Motherboard.Name, form.TextBox24.Text)
            Assert.Equal(BIOS.Version, form.TextBox30.Text)
            Assert.Equal({Graphic.Resolution, Screen.PrimaryScreen.BitsPerPixel & " Bit"}, {form.TextBox36.Text, form.TextBox37.Text})
            Assert.Equal(Graphic.SupportedResolutions, form.ComboBox1.Items.Cast(Of String))
            Assert.Equal(Graphic.Resolution, form.ComboBox1.SelectedItem)
            Assert.Equal(DriveInfo.GetDrives().Select(Function(d) d.Name), form.ComboBox2.Items.Cast(Of Object).Select(Function(d) d.ToString))
            Assert.Equal(CDDVDBD.Name, form.TextBox44.Text)
            Assert.Equal("203.0.113.7", form.TextBox52.Text)
            Dim adapters = NetworkInterface.GetAllNetworkInterfaces()
            Assert.Equal(adapters.Select(Function(a) a.Description), form.ComboBox4.Items.Cast(Of String))
            Assert.StartsWith("Name: " & adapters(0).Name & vbCrLf & "Beschreibung: " & adapters(0).Description, form.TextBox64.Text)
            Assert.Equal(New Drawing.Printing.PrinterSettings().PrinterName, form.TextBox59.Text)
            Assert.Equal(Printer.Printers, form.ListBox3.Items.Cast(Of String))
            ' The timer's live values.
            WaitFor(Function() form.Label29.Text.EndsWith(" von " & RAM.PhysicalRAM(Windows.InfoType.Normal) & " MB werden verwendet"))
            Assert.Equal(If(Network.ConnectedToInternet, "Verbindung hergestellt", "Verbindung nicht hergestellt"), form.TextBox53.Text)
            Assert.Equal(Battery.Charge & " %", form.Label46.Text)
            Assert.Equal(Keyboard.CapsLock.ToString, form.TextBox54.Text)
            ' Button1 asks for the public address again.
            form.TextBox52.Text = ""
            form.TabControl1.SelectedTab = form.TabPage12
            form.Button1.PerformClick()
            WaitFor(Function() form.TextBox52.Text = "203.0.113.7")
        End Using
    End Sub

    <Fact>
    Public Sub Form2ClosedBeforeALookupEndsDropsItsValues()
        Dim form = ShowForm2()
        form.Close()
        ' A lookup that ends after the window is gone (run here on the test's thread).
        GetType(Form2).GetMethod("NetworkInfo", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing)
    End Sub

    <Fact>
    Public Sub DetailsOpenForm8WhoseThreadEndsWithTheWindow()
        Using form = ShowForm2()
            form.DetailsAnzeigenToolStripMenuItem.PerformClick()
            Dim details = Application.OpenForms.OfType(Of Form8).Single()
            ' The first pass shows the first sample of core 0 (0) in place of the designer's "100 %".
            WaitFor(Function() details.MetroLabel9.Text <> "100 %")
            Dim measuring = CType(GetType(Form8).GetField("MeasuringThread", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(details), Thread)
            details.Close()
            ' Its thread leaves the loop, so it cannot keep the program running.
            WaitFor(Function() Not measuring.IsAlive)
        End Using
    End Sub

    <Fact>
    Public Sub DriveHandlerShowsTheSelectedDrive()
        Using form = ShowForm2()
            Dim expected = DriveInfo.GetDrives()
            Assert.Equal(0, form.ComboBox2.SelectedIndex)
            For i = 0 To expected.Length - 1
                form.ComboBox2.SelectedIndex = i
                Assert.Equal(expected(i).Name, form.TextBox39.Text)
                Assert.Equal(Drives.Capacity(i, True), form.TextBox40.Text)
                Assert.Equal(If(expected(i).IsReady, expected(i).DriveFormat, ""), form.TextBox42.Text)
                Assert.Equal(expected(i).DriveType.ToString, form.TextBox43.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ProgramsAreListedFromTheUninstallKeysAndUninstalled()
        Dim store = Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH")
        ' The uninstaller removes its own entry, as real ones do.
        Dim entry = Path.Combine(store, "LocalMachine", (Uninstall & "TweakUtilsTestApp").ToLower.Replace("\", "/"))
        Using app = Registry.LocalMachine.CreateSubKey(Uninstall & "TweakUtilsTestApp")
            app.SetValue("DisplayName", "TweakUtils Test App")
            app.SetValue("Publisher", "Testhaus")
            app.SetValue("DisplayVersion", "1.2.3")
            app.SetValue("EstimatedSize", 2048, RegistryValueKind.DWord)
            app.SetValue("UninstallString", """/bin/rm"" -r " & entry)
        End Using
        Using component = Registry.LocalMachine.CreateSubKey(Uninstall & "TweakUtilsComponent")
            component.SetValue("DisplayName", "Windows-Komponente")
            component.SetValue("SystemComponent", 1, RegistryValueKind.DWord)
        End Using
        Registry.LocalMachine.CreateSubKey(Uninstall & "TweakUtilsNoName").Close()
        Using form = ShowForm2()
            Dim names = Function() form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList()
            Dim item = form.ListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "TweakUtils Test App")
            Assert.Equal({"TweakUtils Test App", "Testhaus", "1.2.3", "2 MB"}, item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
            Assert.DoesNotContain("Windows-Komponente", names())
            Assert.Same(form.ContextMenuStrip2, form.ListView1.ContextMenuStrip)
            ' Installed meanwhile: the list after Deinstallieren is read anew.
            Registry.LocalMachine.CreateSubKey(Uninstall & "TweakUtilsLater").SetValue("DisplayName", "Später installiert")
            form.TabControl1.SelectedTab = form.TabPage16
            item.Selected = True
            form.DeinstallierenToolStripMenuItem.PerformClick()
            Assert.False(Directory.Exists(entry))
            Assert.DoesNotContain("TweakUtils Test App", names())
            Assert.Contains("Später installiert", names())
        End Using
    End Sub

    ' Office keeps its registration under its version; the service pack follows from the installed build.
    <Fact>
    Public Sub OfficeTabShowsTheRegisteredVersion()
        Const ProductCode As String = "{90140000-0011-0000-0000-0000000FF1CE}"
        Dim digitalProductId(163) As Byte
        ' The key FJ82H-XT6CR-J8D7P-XQJJ2-GPDD4, encoded from place 52 on (see InformationTests).
        Dim keyBytes As Byte() = {195, 170, 191, 166, 91, 186, 24, 184, 135, 142, 137, 210, 78, 216, 0}
        keyBytes.CopyTo(digitalProductId, 52)
        Using product = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Office\14.0\Registration\" & ProductCode)
            product.SetValue("ProductName", "Microsoft Office Professional Plus 2010")
            product.SetValue("ProductID", "82503-034-0000106-61234")
            product.SetValue("DigitalProductID", digitalProductId)
        End Using
        Registry.LocalMachine.CreateSubKey(Uninstall & ProductCode).SetValue("DisplayVersion", "14.0.7015.1000")
        Using form = ShowForm2()
            Assert.Equal({"Nicht installiert", ""}, {form.TextBox60.Text, form.TextBox63.Text})
            Dim picture2007 = form.PictureBox7.Image
            Assert.NotNull(picture2007)
            form.ComboBox3.SelectedIndex = 1
            Assert.NotSame(picture2007, form.PictureBox7.Image)
            Assert.Equal({"Microsoft Office Professional Plus 2010", "Service Pack 2", "82503-034-0000106-61234", "FJ82H-XT6CR-J8D7P-XQJJ2-GPDD4"},
                         {form.TextBox60.Text, form.TextBox61.Text, form.TextBox62.Text, form.TextBox63.Text})
            Registry.LocalMachine.CreateSubKey(Uninstall & ProductCode).SetValue("DisplayVersion", "14.0.6029.1000")
            form.ComboBox3.SelectedIndex = 2
            form.ComboBox3.SelectedIndex = 1
            Assert.Equal("Service Pack 1", form.TextBox61.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OverviewIsFilledAgainAndOpensForm2()
        Using form = New Form1
            Dim click = Sub(button As Control) button.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(button, {EventArgs.Empty})
            click(form.MetroButton9)
            Assert.Equal({Operating_System.Name, Computer.Name, Processor.Name, RAM.PhysicalRAM(Windows.InfoType.MB) & " MB", User.Name, Graphic.Resolution},
                         {form.TextBox4.Text, form.TextBox5.Text, form.TextBox6.Text, form.TextBox7.Text, form.TextBox8.Text, form.TextBox9.Text})
            Assert.Equal(If(Network.ConnectedToInternet, "Verbindung hergestellt", "Verbindung nicht hergestellt"), form.TextBox10.Text)
            click(form.MetroButton8)
            Using info = ShowForm2(Global.My.MyProject.Forms.Form2)
                Assert.Contains(info, Application.OpenForms.Cast(Of Form))
            End Using
        End Using
    End Sub
End Class
