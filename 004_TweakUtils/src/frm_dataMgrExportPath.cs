/*
 * Exports either the current tweak settings or a system information report to a file the user
 * picks, depending on the mode passed to the constructor. The "..." button opens a save dialog
 * whose filter and suggested name follow that mode and copies the chosen name into the text box.
 * "Next >" passes the text box value to writeSettings for mode 0 or writeInformation for mode 1.
 * Settings become five Key=value text files in a local app data folder that are zipped into the
 * target and then deleted, while the report is written to a ".partial" file and moved over the
 * target. Cancel or a finished export shows the home form again and closes this one.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using TweakAPI;
using System.IO;
using Ionic.Zip;
using System.Net.NetworkInformation;
using System.Diagnostics;

namespace TweakUtils
{
    public partial class frm_dataMgrExportPath : Form
    {
        /// <summary>
        /// Class style bit OR'ed into the window class in CreateParams to disable the title-bar
        /// close button, so Cancel and a finished export are the intended ways back to hoForm.
        /// </summary>
        const int CP_DISABLE_CLOSE_BUTTON = 0x200;
        /// <summary>
        /// Home form supplied by the caller; this form never hides it, it only shows it again on
        /// Cancel and after either export succeeds.
        /// </summary>
        frm_home hoForm;
        //0 = settings, 1 = system info
        int method = 0;

        /// <summary>
        /// m is stored unchecked: a value other than 0 or 1 leaves both "..." and "Next &gt;" doing
        /// nothing, because each handler branches only on those two values. InitializeComponent
        /// runs first so the controls exist before anything touches them.
        /// </summary>
        public frm_dataMgrExportPath(frm_home hForm, int m)
        {
            InitializeComponent();
            hoForm = hForm;
            method = m;
        }
        /// <summary>
        /// WinForms reads CreateParams when the window handle is created, so the close-button style
        /// is in place from the first show. The base values are taken first and one bit is added,
        /// which keeps every other class style.
        /// </summary>
        protected override CreateParams CreateParams
        {
            get
            {
                CreateParams createParams = base.CreateParams;
                createParams.ClassStyle = createParams.ClassStyle | CP_DISABLE_CLOSE_BUTTON;
                return createParams;
            }
        }

        /// <summary>
        /// Cancel writes nothing and leaves any text typed into the box unused.
        /// </summary>
        private void button3_Click(object sender, EventArgs e)
        {
            this.Close();
            hoForm.Show();
        }

        /// <summary>
        /// The text box value is passed on unchanged, whether it came from the "..." dialog or was
        /// typed by hand. On success the called method itself shows hoForm and closes this form,
        /// and if method matches neither branch the form simply stays open.
        /// </summary>
        private void button2_Click(object sender, EventArgs e)
        {
            if (method == 0)
            {
                this.writeSettings(textBox1.Text);
            }
            else if (method == 1)
            {
                this.writeInformation(textBox1.Text);
            }
        }

        /// <summary>
        /// A new SaveFileDialog is built on every click, and its filter, default extension and
        /// suggested name depend on method. The text box changes only when the user confirms with
        /// OK, so cancelling the dialog keeps whatever text was there before.
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            SaveFileDialog saveFileDialog1 = new SaveFileDialog();
            if (method == 0)
            {
                // Only .tus files are offered here, though writeSettings saves a zip archive under
                // whatever name the box holds.
                saveFileDialog1.Filter = "TweakUtils settings file (*.tus)|*.tus";
                saveFileDialog1.DefaultExt = ".tus";
                // Colons and slashes are replaced because Windows does not allow ':' or '/' in file
                // names. Other characters in the date depend on the current culture's format.
                saveFileDialog1.FileName = "tu_settings_" + Info.Computer.ComputerName + "_" + DateTime.Now.ToString().Replace(':', '_').Replace('/', '_') + ".tus";
                // The chosen full path, not just the file name, ends up in the text box and is
                // what "Next >" passes on.
                if (saveFileDialog1.ShowDialog() == DialogResult.OK)
                {
                    textBox1.Text = saveFileDialog1.FileName;
                }
            }
            else if (method == 1)
            {
                // Two filter entries are offered, but writeInformation writes the same plain-text
                // report whichever one is picked; the choice changes only the file's extension.
                saveFileDialog1.Filter = "Text file (*.txt)|*.txt|Richt Text File (*.rtf)|*.rtf";
                saveFileDialog1.DefaultExt = ".txt";
                // The suggested name follows the same pattern as for settings: "system_info_", the
                // computer name, an underscore, the adjusted current date and time, then ".txt".
                saveFileDialog1.FileName = "system_info_" + Info.Computer.ComputerName + "_" + DateTime.Now.ToString().Replace(':', '_').Replace('/', '_') + ".txt";
                if (saveFileDialog1.ShowDialog() == DialogResult.OK)
                {
                    textBox1.Text = saveFileDialog1.FileName;
                }
            }
        }

        /// <summary>
        /// Each of five text files is created in a TweakUtils folder under local application data
        /// and filled with "Key=value" lines read from the Tweak classes. All five are then packed
        /// into one zip saved at path and deleted. An exception at any step skips every later step,
        /// including the deletes, the success message and the return to hoForm.
        /// </summary>
        void writeSettings(string path)
        {
            // This folder is only a staging area for the five files. CreateDirectory does nothing
            // if it already exists, so repeated exports reuse it.
            string appData = Path.Combine(Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData), "TweakUtils");
            System.IO.Directory.CreateDirectory(appData);
            // StreamWriter(string) creates or overwrites the file, so leftovers from an earlier
            // run are replaced rather than appended to. Each value is written through its default
            // string conversion after "Key=".
            StreamWriter sw = new StreamWriter(Path.Combine(appData, "general.txt"));
            sw.WriteLine("GodMode=" + Tweak.General.GodMode);
            sw.WriteLine("DeleteConfirmation=" + Tweak.General.DeleteConfirmation);
            sw.WriteLine("AutoReboot=" + Tweak.General.AutoReboot);
            sw.WriteLine("WinX=" + Tweak.General.WinX);
            sw.WriteLine("TaskManager=" + Tweak.General.TaskManager);
            sw.WriteLine("WebSearchPrompt=" + Tweak.General.WebSearchPrompt);
            sw.WriteLine("AUHijacking=" + Tweak.General.AUHijacking);
            sw.WriteLine("CrashReboot=" + Tweak.General.CrashReboot);
            // Several keys differ from the property behind them: AccShutdown holds
            // WaitToKillServiceTimeout, AeroPeek holds AeroPeekDelayTime and LimitBandwidth holds
            // BandwidthLimit. The key text, not the property name, is what lands in the file, so
            // renaming a key changes the file format.
            sw.WriteLine("AccShutdown=" + Tweak.General.WaitToKillServiceTimeout);
            sw.WriteLine("ErrorReporting=" + Tweak.General.ErrorReporting);
            sw.WriteLine("FileSharing=" + Tweak.General.FileSharing);
            sw.WriteLine("KernelPaging=" + Tweak.General.KernelPaging);
            sw.WriteLine("ClearPageFile=" + Tweak.General.ClearPageFile);
            sw.WriteLine("BootDefrag=" + Tweak.General.BootDefragmentation);
            sw.WriteLine("LimitBandwidth=" + Tweak.General.BandwidthLimit);
            sw.WriteLine("VerboseLogging=" + Tweak.General.VerboseLogging);
            sw.WriteLine("MobilityCentre=" + Tweak.General.MobilityCentre);
            // The key is spelt as frm_dataMgrImport looks for it.
            sw.WriteLine("CrashOnCtrlScroll=" + Tweak.General.CrashOnCtrlScroll);
            sw.WriteLine("SeperateExplorerProcess=" + Tweak.General.SeperateExplorerProcess);

            // Each writer is closed before the zip step, which reads the files from disk, and
            // before File.Delete, which needs them released; closing also writes out any buffered
            // lines.
            sw.Flush();
            sw.Close();

            // winsurface.txt collects both Tweak.Surface and Tweak.ContextMenu values in one file.
            StreamWriter sw1 = new StreamWriter(Path.Combine(appData, "winsurface.txt"));
            sw1.WriteLine("PaintDesktopVersion=" + Tweak.Surface.PaintDesktopVersion);
            sw1.WriteLine("DisplayTrayItems=" + Tweak.Surface.DisplayTrayItems);
            sw1.WriteLine("AnimateWindows=" + Tweak.Surface.AnimateWindow);
            sw1.WriteLine("AeroShake=" + Tweak.Surface.AeroShake);
            sw1.WriteLine("AeroSnap=" + Tweak.Surface.AeroSnap);
            sw1.WriteLine("AeroPeek=" + Tweak.Surface.AeroPeekDelayTime);
            sw1.WriteLine("NotificationBalloons=" + Tweak.Surface.NotificationBalloons);
            sw1.WriteLine("LibrariesIconOnDesktop=" + Tweak.Surface.LibrariesDesktopIcon);
            sw1.WriteLine("RecycleBinOnComputer=" + Tweak.Surface.RecycleBinOnComputer);
            sw1.WriteLine("DesktopPreview=" + Tweak.Surface.DesktopPreview);
            sw1.WriteLine("OpenCommandHere=" + Tweak.ContextMenu.OpenCommandPromptHere);
            sw1.WriteLine("CopyTo=" + Tweak.ContextMenu.CopyTo);
            sw1.WriteLine("MoveTo=" + Tweak.ContextMenu.MoveTo);
            sw1.WriteLine("SendTo=" + Tweak.ContextMenu.SendTo);
            sw1.WriteLine("CopyToClipboard=" + Tweak.ContextMenu.CopyToClipboard);
            sw1.WriteLine("MapNetworkDrive=" + Tweak.ContextMenu.MapNetworkDrive);
            sw1.WriteLine("Defragment=" + Tweak.ContextMenu.Defragment);
            sw1.WriteLine("ControlPanel=" + Tweak.ContextMenu.ControlPanel);
            sw1.WriteLine("Encryption=" + Tweak.ContextMenu.Encryption);
            sw1.WriteLine("TakeOwnership=" + Tweak.ContextMenu.TakeOwnership);

            sw1.Flush();
            sw1.Close();

            // windows8.txt collects both Tweak.Windows8 and Tweak.Windows8_1 values in one file.
            StreamWriter sw2 = new StreamWriter(Path.Combine(appData, "windows8.txt"));
            sw2.WriteLine("LockScreen=" + Tweak.Windows8.EnableLockScreen);
            sw2.WriteLine("Charmbars=" + Tweak.Windows8.EnableCharmbar);
            sw2.WriteLine("HotCorners=" + Tweak.Windows8.EnableHotCorners);
            sw2.WriteLine("UninstallFromStart=" + Tweak.Windows8.EnableUninstallFromStart);
            sw2.WriteLine("ChangeStartBackground=" + Tweak.Windows8.EnableChangingStartBackground);
            sw2.WriteLine("AnimateStartscreen=" + Tweak.Windows8.StartScreenAnimation);
            sw2.WriteLine("Snap=" + Tweak.Windows8.AllowSnap);
            sw2.WriteLine("WindowsStore=" + Tweak.Windows8.WindowsStore);
            // The cast writes SmartScreen as its number rather than its enum name; ShadeStyle in
            // logon_screen.txt is written the same way.
            sw2.WriteLine("SmartScreen=" + (int)Tweak.Windows8.SmartScreen);
            sw2.WriteLine("MaxRowCount=" + Tweak.Windows8.MaxRowCount);
            sw2.WriteLine("BootToDesktop=" + Tweak.Windows8_1.BootToDesktop);
            sw2.WriteLine("ShowAllApps=" + Tweak.Windows8_1.AllAppsOnStart);
            sw2.WriteLine("DesktopBackgroundOnStart=" + Tweak.Windows8_1.DesktopBackgroundOnStart);
            sw2.WriteLine("CheckboxesForSelect=" + Tweak.Windows8_1.UseCheckboxesToSelectItems);
            sw2.WriteLine("WindowsAppsBackup=" + Tweak.Windows8_1.WindowsAppsBackup);
            sw2.WriteLine("LibrariesOnComputer=" + Tweak.Windows8_1.LibrariesOnComputer);
            sw2.WriteLine("DesktopAppsFirst=" + Tweak.Windows8_1.DesktopAppsFirst);

            sw2.Flush();
            sw2.Close();

            StreamWriter sw3 = new StreamWriter(Path.Combine(appData, "logon_screen.txt"));
            sw3.WriteLine("AutoLogin=" + Tweak.Logon.AutoLogin);
            // Title and message share one line, joined by '$'. For title "Hi" and message
            // "Welcome" the line is "Message=Hi$Welcome".
            sw3.WriteLine("Message=" + Tweak.Logon.Message.Title + "$" + Tweak.Logon.Message.Message);
            sw3.WriteLine("ShadeStyle=" + (int)Tweak.Logon.ShadeStyle);
            sw3.WriteLine("TabletKeyboard=" + Tweak.Logon.TabletKeyboard);
            sw3.WriteLine("CtrlAltEntf=" + Tweak.Logon.UseCtrlAltEntf);

            sw3.Flush();
            sw3.Close();

            // devices.txt holds just two entries, both from Tweak.Devices.
            StreamWriter sw4 = new StreamWriter(Path.Combine(appData, "devices.txt"));
            sw4.WriteLine("LowDiskSpaceCheck=" + Tweak.Devices.LowDiskSpaceCheck);
            sw4.WriteLine("DriveLetterFirst=" + Tweak.Devices.DriveLetterFirst);

            sw4.Flush();
            sw4.Close();

            // All five files go into the same archive directory, "/", so they sit side by side.
            // Save writes the archive to the chosen path, and the using block disposes the ZipFile
            // after that.
            using (ZipFile zf = new ZipFile())
            {
                zf.AddFile(Path.Combine(appData, "general.txt"), "/");
                zf.AddFile(Path.Combine(appData, "winsurface.txt"), "/");
                zf.AddFile(Path.Combine(appData, "windows8.txt"), "/");
                zf.AddFile(Path.Combine(appData, "logon_screen.txt"), "/");
                zf.AddFile(Path.Combine(appData, "devices.txt"), "/");
                zf.Save(path);
            }

            // The staging copies are removed only after the archive has been saved; if Save
            // throws, this line is never reached and the five files stay in the folder.
            File.Delete(Path.Combine(appData, "general.txt"));
            File.Delete(Path.Combine(appData, "winsurface.txt"));
            File.Delete(Path.Combine(appData, "windows8.txt"));
            File.Delete(Path.Combine(appData, "logon_screen.txt"));
            File.Delete(Path.Combine(appData, "devices.txt"));
            // Reached only when every write, the zip save and all five deletes succeeded. hoForm
            // is shown before this form closes, the reverse of the Cancel handler's order.
            MessageBox.Show("Your settings were exported successfully.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information);
            hoForm.Show();
            this.Close();
        }

        /// <summary>
        /// The report is built in a fixed section order and written to path + ".partial", so
        /// "report.txt" is first written as "report.txt.partial". A file already at path is removed
        /// only after the whole report has been written, so an exception part-way leaves that file
        /// untouched and the .partial file behind.
        /// </summary>
        void writeInformation(string path)
        {
            using (StreamWriter sw = new StreamWriter(path + ".partial"))
            {
                // Each section opens with a "----Title----" line and ends with "----------------"
                // followed by WriteLine(Environment.NewLine). That call emits two line breaks,
                // which leaves two empty lines before the next section.
                sw.WriteLine("----Computer information----");
                sw.WriteLine("Product name: " + Info.Computer.DeviceName);
                sw.WriteLine("Product family: " + Info.Computer.DeviceFamily);
                sw.WriteLine("Manufacturer: " + Info.Computer.DeviceManufacturer);
                sw.WriteLine("Computer name: " + Info.Computer.ComputerName);
                sw.WriteLine("Description: " + Info.Computer.Description);
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----OS information----");
                sw.WriteLine("Name: " + Info.OS.Name);
                sw.WriteLine("NT version: " + Info.OS.NTVersion);
                sw.WriteLine("Version: " + Info.OS.Version);
                sw.WriteLine("Codename: " + Info.OS.Codename);
                sw.WriteLine("Architecture: " + Info.OS.Architecture);
                sw.WriteLine("Platform: " + Info.OS.Platform);
                sw.WriteLine("Product key: " + Info.OS.WindowsProductKey);
                sw.WriteLine("Product ID: " + Info.OS.ProductID);
                // Boot mode is written here and again in the Boot section, both times from
                // Info.Boot.BootMode.
                sw.WriteLine("Bootmode: " + Info.Boot.BootMode);
                sw.WriteLine("Language: " + Info.OS.Language);
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----Memory information----");
                // One block per memory module, headed by its bank between dashes and closed by
                // "--------". If no modules are returned, the header is followed directly by the
                // totals.
                foreach (Info.DIMM dimm in Info.DIMM.enumerateDIMMs())
                {
                    sw.WriteLine("-" + dimm.Bank + "-");
                    sw.WriteLine("Capacity: " + dimm.Capacity + " bytes");
                    sw.WriteLine("Caption: " + dimm.Caption);
                    sw.WriteLine("Data width: " + dimm.DataWidth.ToString() + " bit");
                    sw.WriteLine("Description: " + dimm.Description);
                    sw.WriteLine("Device locator: " + dimm.DeviceLocator);
                    sw.WriteLine("Form factor: " + dimm.FormFactor.ToString());
                    sw.WriteLine("Hot swappable: " + dimm.IsHotSwappable.ToString());
                    sw.WriteLine("Interleave data depth: " + dimm.InterleaveDataDepth.ToString());
                    sw.WriteLine("Interleave position: " + dimm.InterleavePosition.ToString());
                    sw.WriteLine("Manufacturer: " + dimm.Manufacturer);
                    sw.WriteLine("Memory type: " + dimm.MemoryType.ToString());
                    sw.WriteLine("Model: " + dimm.Model);
                    sw.WriteLine("Name: " + dimm.Name);
                    sw.WriteLine("Part number: " + dimm.PartNumber);
                    sw.WriteLine("Position in row: " + dimm.PositionInRow.ToString());
                    sw.WriteLine("Powered on: " + dimm.IsPoweredOn.ToString());
                    sw.WriteLine("Removable: " + dimm.IsRemovable.ToString());
                    sw.WriteLine("Replaceable: " + dimm.IsReplaceable.ToString());
                    sw.WriteLine("Serial number: " + dimm.SerialNumber);
                    sw.WriteLine("SKU: " + dimm.SKU);
                    sw.WriteLine("Speed: " + dimm.Speed.ToString() + " MHz");
                    sw.WriteLine("Status: " + dimm.Status);
                    sw.WriteLine("Total width: " + dimm.TotalWidth.ToString() + " bit");
                    sw.WriteLine("Type detail: " + dimm.TypeDetail.ToString());
                    sw.WriteLine("Version: " + dimm.Version);
                    sw.WriteLine("--------");
                }
                // These totals come from Info.Ram and are written once, after the per-module loop.
                sw.WriteLine("Total physical memory: " + Info.Ram.TotalPhysicalMemory.ToString() + " bytes");
                sw.WriteLine("Available physical memory: " + Info.Ram.AvailablePhysicalMemory.ToString() + " bytes");
                sw.WriteLine("Total virtual memory: " + Info.Ram.TotalVirtualMemory.ToString() + " bytes");
                sw.WriteLine("Available virtual memory: " + Info.Ram.AvailableVirtualMemory.ToString() + " bytes");
                sw.WriteLine("Used memory: " + Info.Ram.UsedRAM.ToString() + " bytes");
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----Processor information----");
                sw.WriteLine("Name: " + Info.Processor.Name);
                sw.WriteLine("Clock speed: " + Info.Processor.ClockSpeed);
                // Only the first entry of Temperature is written.
                sw.WriteLine("Temperature: " + Info.Processor.Temperature[0]);
                sw.WriteLine("Logical processors: " + Info.Processor.LogicalProcessors.ToString());
                sw.WriteLine("Cores: " + Info.Processor.Cores.ToString());
                sw.WriteLine("L2 cache size: " + Info.Processor.L2CacheSize);
                sw.WriteLine("L3 cache size: " + Info.Processor.L3CacheSize);
                sw.WriteLine("Architecture: " + Info.Processor.Architecture);
                sw.WriteLine("Vendor ID: " + Info.Processor.VendorID);
                sw.WriteLine("Device ID: " + Info.Processor.DeviceID);
                sw.WriteLine("External clock speed: " + Info.Processor.ExternalClockSpeed);
                sw.WriteLine("Family: " + Info.Processor.Family);
                sw.WriteLine("Processor ID: " + Info.Processor.ID);
                sw.WriteLine("Revision: " + Info.Processor.Revision);
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----Network information----");
                sw.WriteLine("Local IP address: " + Info.Network.LocalIP);
                sw.WriteLine("Public IP address: " + Info.Network.PublicIP);
                // The connection state is written as one of two fixed phrases.
                if (Info.Network.ConnectedToInternet == true)
                {
                    sw.WriteLine("Internet connection state: Connected to Internet");
                }
                else
                {
                    sw.WriteLine("Internet connection state: Disconnected");
                }
                foreach (NetworkInterface interf in Info.Network.enumerateInterfaces())
                {
                    System.Net.NetworkInformation.IPInterfaceProperties properties = interf.GetIPProperties();
                    // Every line of an interface block has its own try/catch, so a value that
                    // throws while being read drops only that line. One example is index 0 of an
                    // empty gateway or DNS list; the rest of that block and the remaining
                    // interfaces are still written.
                    try
                    {
                        sw.WriteLine("-" + interf.Description + "-");
                    }
                    catch { }
                    try
                    {
                        // The "Type:" label carries the interface's Name property.
                        sw.WriteLine("Type: " + interf.Name);
                    }
                    catch { }
                    try
                    {
                        // Only the first gateway address is written, and below it only the first
                        // DNS server address.
                        sw.WriteLine("Gateway address: " + properties.GatewayAddresses[0].Address.ToString());
                    }
                    catch { }
                    try
                    {
                        sw.WriteLine("DNS server: " + properties.DnsAddresses[0].ToString());
                    }
                    catch { }
                    try
                    {
                        sw.WriteLine("Dynamical DHCP activated?: " + properties.GetIPv4Properties().IsDhcpEnabled.ToString());
                    }
                    catch { }
                    try
                    {
                        sw.WriteLine("Static DNS activated?: " + properties.IsDnsEnabled.ToString());
                    }
                    catch { }
                    try
                    {
                        sw.WriteLine("Dynamical DNS activated?: " + properties.IsDynamicDnsEnabled.ToString());
                    }
                    catch { }
                    try
                    {
                        sw.WriteLine("MAC address: " + interf.GetPhysicalAddress().ToString());
                    }
                    catch { }
                    try
                    {
                        sw.WriteLine("--------");
                    }
                    catch { }

                }
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----Graphics information----");
                // Screens and graphics cards share one section: each screen gets its own block
                // first, then each card.
                foreach (Info.Screen screen in Info.Screen.enumerateScreens())
                {
                    sw.WriteLine("-" + screen.Name + "-");
                    // Resolution is turned into text with its own lowercase toString method, while
                    // the other values use ToString.
                    sw.WriteLine("Resolution: " + screen.Resolution.toString());
                    sw.WriteLine("Working area: " + screen.WorkingArea.ToString());
                    sw.WriteLine("Color depth: " + screen.ColorDepth.ToString() + " bit");
                    sw.WriteLine("Is primary screen?: " + screen.IsPrimaryScreen);
                    sw.WriteLine("--------");
                }
                foreach (Info.GraphicsCard gc in Info.GraphicsCard.enumerateGraphicsCards())
                {
                    sw.WriteLine("-" + gc.Name + "-");
                    sw.WriteLine("Memory: " + gc.Memory);
                    sw.WriteLine("Driver: " + gc.Driver);
                    sw.WriteLine("--------");
                }
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----Drive information----");
                sw.WriteLine("--Logical drives--");
                // The drive section has three subsections (logical, physical and disc drives),
                // each separated by a blank gap written with Environment.NewLine.
                foreach (Info.Drives.LogicalDrive drive in Info.Drives.LogicalDrive.enumerateDrives())
                {
                    sw.WriteLine("-" + drive.Name + "-");
                    sw.WriteLine("Label: " + drive.VolumeLabel);
                    // Sizes are divided by 1024 three times for GiB and twice for MiB, so
                    // 2,147,483,648 bytes prints as "2 GiB (2048 MiB)". The two free-space lines
                    // below use the same arithmetic.
                    sw.WriteLine("Capacity: " + (drive.TotalSize / 1024 / 1024 / 1024) + " GiB (" + (drive.TotalSize / 1024 / 1024) + " MiB)");
                    sw.WriteLine("Available free space: " + (drive.AvailableFreeSpace / 1024 / 1024 / 1024) + " GiB (" + (drive.AvailableFreeSpace / 1024 / 1024) + " MiB)");
                    sw.WriteLine("Total free space: " + (drive.TotalFreeSpace / 1024 / 1024 / 1024) + " GiB (" + (drive.TotalFreeSpace / 1024 / 1024) + " MiB)");
                    sw.WriteLine("Formatting: " + drive.Format);
                    sw.WriteLine("Type: " + drive.Type);
                    sw.WriteLine("Root directory: " + drive.RootDirectory);
                    sw.WriteLine("--------");
                }
                sw.WriteLine(Environment.NewLine);
                sw.WriteLine("--Physical drives--");
                foreach (Info.Drives.PhysicalDrive drive in Info.Drives.PhysicalDrive.enumerateDrives())
                {
                    sw.WriteLine("-" + drive.Caption + "-");
                    sw.WriteLine("Name: " + drive.Name);
                    // Unlike the logical drives, physical drive capacity is written as Size
                    // returns it, with no unit conversion or label.
                    sw.WriteLine("Capacity: " + drive.Size);
                    sw.WriteLine("Interface: " + drive.InterfaceType);
                    sw.WriteLine("Media type: " + drive.MediaType);
                    sw.WriteLine("Partitions: " + drive.Partitions.ToString());
                    sw.WriteLine("Cylinders: " + drive.Cylinders.ToString());
                    sw.WriteLine("Heads: " + drive.Heads.ToString());
                    sw.WriteLine("Sectors: " + drive.Sectors.ToString());
                    sw.WriteLine("Tracks: " + drive.Tracks.ToString());
                    sw.WriteLine("Tracks per cylinder: " + drive.TracksPerCylinder.ToString());
                    sw.WriteLine("Sectors per track: " + drive.SectorsPerTrack.ToString());
                    sw.WriteLine("Bytes per sector: " + drive.BytesPerSector.ToString());
                    sw.WriteLine("--------");
                }
                sw.WriteLine(Environment.NewLine);
                sw.WriteLine("--Disc drives--");
                foreach (Info.Drives.DiscDrive drive in Info.Drives.DiscDrive.enumerateDrives())
                {
                    sw.WriteLine("-" + drive.Name + "-");
                    sw.WriteLine("Description: " + drive.Description);
                    sw.WriteLine("Drive: " + drive.Drive);
                    sw.WriteLine("ID: " + drive.ID);
                    sw.WriteLine("Manufacturer: " + drive.Manufacturer);
                    sw.WriteLine("Serial number: " + drive.SerialNumber);
                    sw.WriteLine("Media loaded: " + drive.MediaLoaded.ToString());
                    sw.WriteLine("Media name: " + drive.VolumeName);
                    sw.WriteLine("Status: " + drive.Status);
                    sw.WriteLine("--------");
                }
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----Printer information----");
                // The default printer line is written even when the enumeration below returns no
                // printers.
                sw.WriteLine("Default printer: " + Info.Printer.DefaultPrinter);
                foreach (string printer in Info.Printer.enumeratePrinters())
                {
                    sw.WriteLine(printer);
                    sw.WriteLine("--------");
                }
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----Program information----");
                foreach (Info.Program program in Info.Program.enumeratePrograms())
                {
                    sw.WriteLine("-" + program.Name + "-");
                    sw.WriteLine("Publisher: " + program.Publisher);
                    // Size is divided by 1024 twice before being labelled MiB, so 52,428,800
                    // prints as "50 MiB".
                    sw.WriteLine("Size: " + program.Size / 1024 / 1024 + " MiB");
                    sw.WriteLine("Version: " + program.Version);
                    sw.WriteLine("--------");
                }
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----User information----");
                sw.WriteLine("Username: " + Info.User.Name);
                sw.WriteLine("Domain: " + Info.User.Domain);
                sw.WriteLine("Is authenticated: " + Info.User.Authenticated.ToString());
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----Power supply information----");
                sw.WriteLine("Charge: " + Info.Battery.Charge.ToString() + " %");
                // The power line status is mapped to text. A value matching none of the four cases
                // leaves power empty, so the line reads just "Status: ".
                Helper.PowerLineStatus p = Info.Battery.PowerLineStatus;
                string power = "";
                if (p == Helper.PowerLineStatus.Charging)
                {
                    power = "Is being charged";
                }
                else if (p == Helper.PowerLineStatus.Online)
                {
                    power = "Online";
                }
                else if (p == Helper.PowerLineStatus.Offline)
                {
                    power = "Offline";
                }
                else if (p == Helper.PowerLineStatus.Unknown)
                {
                    power = "Unknown";
                }
                sw.WriteLine("Status: " + power);
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----Boot information----");
                sw.WriteLine("Boot mode: " + Info.Boot.BootMode);
                sw.WriteLine("Boot device: " + Info.Boot.BootDevice);
                sw.WriteLine("Boot directory: " + Info.Boot.BootDirectory);
                sw.WriteLine("Config path: " + Info.Boot.ConfigurationPath);
                sw.WriteLine("Scratch directory: " + Info.Boot.ScratchDirectory);
                sw.WriteLine("Temp directory: " + Info.Boot.TempDirectory);
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----Microsoft Office information----");
                // One block per Office version returned, each including its product key and
                // product ID.
                foreach (Info.OfficeInfo oi in Info.OfficeInfo.enumerateOfficeVersions())
                {
                    sw.WriteLine("-" + oi.ProductName + "-");
                    sw.WriteLine("Service Pack: " + oi.ServicePack);
                    sw.WriteLine("Product key: " + oi.ProductKey);
                    sw.WriteLine("Product ID: " + oi.ProductID);
                    sw.WriteLine("--------");
                }
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----USB controller information----");
                foreach (Info.UsbController uc in Info.UsbController.enumerateControllers())
                {
                    sw.WriteLine("-" + uc.Name + "-");
                    sw.WriteLine("Device ID: " + uc.DeviceID);
                    sw.WriteLine("Manufacturer: " + uc.Manufacturer);
                    sw.WriteLine("Status: " + uc.Status);
                    sw.WriteLine("Power management supported: " + uc.PowerManagementSupported.ToString());
                    sw.WriteLine("--------");
                }
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----Baseboard information----");
                foreach (Info.Baseboard bb in Info.Baseboard.enumerateBaseboards())
                {
                    sw.WriteLine("-" + bb.Name + "-");
                    sw.WriteLine("Device ID: " + bb.DeviceID);
                    sw.WriteLine("Serial number: " + bb.SerialNumber);
                    sw.WriteLine("Powered on: " + bb.PoweredOn.ToString());
                    sw.WriteLine("Version: " + bb.Version);
                    sw.WriteLine("Part number: " + bb.PartNumber);
                    sw.WriteLine("Manufacturer: " + bb.Manufacturer);
                    sw.WriteLine("Product: " + bb.Product);
                    sw.WriteLine("Height: " + bb.Height);
                    sw.WriteLine("Width: " + bb.Width);
                    sw.WriteLine("Slot layout: " + bb.SlotLayout);
                    sw.WriteLine("Hosting board: " + bb.IsHostingBoard.ToString());
                    sw.WriteLine("Hot swappable: " + bb.IsHotSwappable.ToString());
                    sw.WriteLine("Removeable: " + bb.IsRemovable.ToString());
                    sw.WriteLine("Replaceable: " + bb.IsReplaceable.ToString());
                    sw.WriteLine("--------");
                }
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----BIOS information----");
                sw.WriteLine("Name: " + Info.Bios.Name);
                sw.WriteLine("Version: " + Info.Bios.Version);
                sw.WriteLine("Serial number: " + Info.Bios.SerialNumber);
                sw.WriteLine("Manufacturer: " + Info.Bios.Manufacturer);
                sw.WriteLine("Release date: " + Info.Bios.ReleaseDate);
                sw.WriteLine("Current language: " + Info.Bios.CurrentLanguage);
                sw.WriteLine("Installable languages: " + Info.Bios.InstallableLanguages);
                // Languages are joined with a comma and space, so {"en-US", "de-DE"} prints as
                // "en-US, de-DE".
                sw.WriteLine("Languages: " + string.Join(", ", Info.Bios.Languages));
                sw.WriteLine("Primary BIOS: " + Info.Bios.IsPrimaryBIOS.ToString());
                sw.WriteLine("SMBIOS version: " + Info.Bios.SMBIOSVersion);
                sw.WriteLine("Software Element ID: " + Info.Bios.SoftwareElementID);
                sw.WriteLine("Target OS: " + Info.Bios.TargetOS);
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                sw.WriteLine("----Sound information----");
                sw.WriteLine("--Codecs--");
                // Codecs are plain strings, each followed by the "--------" separator and not
                // headed by a name.
                foreach (string codec in Info.Audio.Codecs)
                {
                    sw.WriteLine(codec);
                    sw.WriteLine("--------");
                }
                sw.WriteLine("--Sound devices--");
                foreach (Info.SoundDevice sound in Info.SoundDevice.enumerateSoundDevices())
                {
                    sw.WriteLine("-" + sound.Name + "-");
                    sw.WriteLine("Manufacturer: " + sound.Manufacturer);
                    sw.WriteLine("Status: " + sound.Status);
                    sw.WriteLine("--------");
                }
                sw.WriteLine("----------------");
                sw.WriteLine(Environment.NewLine);

                // This extra break widens the gap after the last section, and the timestamp below
                // closes the report in the current culture's date format.
                sw.WriteLine(Environment.NewLine);
                sw.WriteLine(DateTime.Now.ToString());
                // The writer has to be closed before the move, because until then it holds the
                // .partial file open. The using block's later Dispose of the already-closed writer
                // has no further effect.
                sw.Flush();
                sw.Close();
                // File.Move throws if path already exists, so a file of that name is deleted first
                // and replaced, as Save does in writeSettings.
                File.Delete(path);
                // The .partial file sits in the same directory as path, so the move is a rename on
                // one volume.
                File.Move(path + ".partial", path);
                MessageBox.Show("Your system information was exported successfully.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information);
                // Process.Start is handed the path only after the move, so it gets the complete
                // report at its final name.
                Process.Start(path);
                // As in writeSettings, hoForm is shown and this form closed only after a fully
                // successful export.
                hoForm.Show();
                this.Close();
            }
        }
    }
}
