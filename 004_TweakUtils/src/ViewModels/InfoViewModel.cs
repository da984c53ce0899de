/*
 * Builds the texts for a system-information screen from the Info members of TweakAPI. Fetching
 * starts four background tasks. They copy operating system, computer and network, processor, and
 * BIOS and drive-list details into public fields, and each task then raises one change
 * notification that covers every property. Read-only properties return those fields. RAM
 * properties query Info.Ram on every read, and a half-second timer forces them and the temperature
 * text to be read again. Setting an index property enumerates the matching devices again and fills
 * that device's detail properties, notifying each one, so the selection lists and the detail text
 * stay in step.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Text;
using System.Threading.Tasks;
using System.Windows;
using TweakAPI;
using System.Net.NetworkInformation;
using System.Net;
using System.Windows.Controls;
using System.Windows.Forms;

namespace TweakUtils.ViewModels
{
    /// <summary>
    /// View model for the system-information screen. Static details are filled once by background
    /// tasks in Fetching; live memory and temperature figures are re-read every time the
    /// half-second timer ticks.
    /// </summary>
    public class InfoViewModel : INotifyPropertyChanged
    {
        /// <summary>
        /// Backing texts for the read-only and detail properties below. The four Fetching tasks
        /// write separate groups of them, and the index setters write the adapter, drive and
        /// optical groups through private setters. Each field stays null until its task or setter
        /// has run.
        /// </summary>
        public string osname, version, codename, arch, platform, pkey, pid, bmode, lang, cname, pname, pfam,
            manuf, descr, wkgrp, cpuname, freq, temp, cores, lcores, cpuarch, l2, l3, vid, devid, extfreq,
            cpuid, rev, biosname, biosversion, bsernum, bmanuf, brdate, clang, slangs, tos, mac, ip, dnsserver,
            gateway, dhcp, dns, lip, pip, netcon, logCaption, logCapacity, logFreeSpace, logFileSystem, logDriveType,
            logRootDir, physName, physCapacity, physInterface, physType, physPartitions, physCylinders, physHeads,
            physSectors, physTracks, physTpC, physSpT, physBpS, optDescription, optDrive, optID, optManufacturer,
            optSerialNumber, optMedium, optMediumName, optStatus;
        /// <summary>
        /// Names shown in the selection lists, each built once by a Fetching task. The index
        /// setters do not read these arrays; they look up position i in a fresh enumeration of the
        /// devices.
        /// </summary>
        public string[] interfaces, lgdrvs, physdrvs, optdrvs;
        /// <summary>
        /// Selected positions. Each is stored only after its setter has filled the detail
        /// properties, and dimmIndex is the only one a getter reads back (DIMMInfo).
        /// </summary>
        public int netIndex, dimmIndex, ldIndex, pdIndex, odIndex;
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// CallerMemberName fills in the calling property's name, so a bare call from a setter
        /// notifies that one property. Fetching passes null explicitly, and bindings treat a null
        /// name as a change of every property.
        /// </summary>
        public void NotifyPropertyChanged([CallerMemberName]string propertyName = "")
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Turns a 12-character hex string into colon-separated pairs; every other length gives an
        /// empty string, and a null address would throw on the Length check.
        /// </summary>
        public string FormatMAC(string address)
        {
            if (address.Length == 12)
            {
                // Each insert position counts the colons already added (2, then 5, 8, 11, 14), so
                // "001A2B3C4D5E" becomes "00:1A:2B:3C:4D:5E".
                return address
                    .Insert(2, ":")
                    .Insert(5, ":")
                    .Insert(8, ":")
                    .Insert(11, ":")
                    .Insert(14, ":");
            }
            else
            {
                return string.Empty;
            }
        }

        public InfoViewModel()
        {
            // With System.Windows.Forms imported, Timer is the Windows Forms timer. It raises Tick
            // through the message loop of the thread that created it, so the tick handler runs on
            // the constructor's thread every 500 milliseconds.
            Timer timer = new Timer() { Interval = 500 };
            timer.Tick += (o, e) =>
            {
                // These assignments store nothing. Each setter raises PropertyChanged, so
                // bindings call the getters again, and those getters query Info.Ram or return the
                // temperature text the setter has just read.
                AvailPhysicalRam = "";
                AvailVirtualRam = "";
                UsedRam = "";
                Temperature = "";
            };
            // Fetching only starts its tasks and returns. The static fields can therefore still be
            // null while the index setters below run and when the view first binds; each task's
            // notification refreshes the bindings later.
            Fetching();
            timer.Start();
            // Assigning index 0 runs each setter, which fills the detail fields for the first
            // adapter, module or drive. If a list is empty, indexing it with 0 throws while the
            // constructor is still running; a machine without an optical drive is common, so that
            // index is only set when there is one.
            NetIndex = 0;
            DIMMIndex = 0;
            LogDriveIndex = 0;
            PhysDriveIndex = 0;
            // The drive list is enumerated here for the check and again inside the setter for the
            // lookup, so these are two separate enumerations.
            if (Info.Drives.OpticalDrive.EnumerateDrives().Any())
            {
                OptDriveIndex = 0;
            }
        }

        /// <summary>
        /// Creates four tasks and starts them without waiting, so they run concurrently on the
        /// default scheduler and finish in no fixed order. Each task writes its own group of fields
        /// and ends with NotifyPropertyChanged(null), so the view can refresh up to four times,
        /// once per finished task. If a task throws, the exception stays inside that task and its
        /// final notification is not raised.
        /// </summary>
        public void Fetching()
        {
            Task wininf = new Task(() =>
            {
                osname = Info.Windows.Name;
                version = Info.Windows.Version;
                codename = Info.Windows.Codename;
                // arch is built in two parts: the OS bitness, then the processor type. A 64-bit
                // Windows on an x64 processor without "Intel" in its name gives
                // "64-Bit-Betriebssystem, AMD64-basierter Prozessor".
                arch = "";
                if (Info.Windows.Architecture == Helper.Architecture.x64)
                {
                    arch += "64-Bit-Betriebssystem";
                }
                else
                {
                    arch += "32-Bit-Betriebssystem";
                }
                if (Info.Processor.Architecture == Helper.Architecture.x64)
                {
                    // Any x64 processor whose name does not contain "Intel" is labelled AMD64, and
                    // every non-x64 processor is labelled IA-32.
                    if (Info.Processor.Name.Contains("Intel"))
                    {
                        arch += ", Intel 64-basierter Prozessor";
                    }
                    else
                    {
                        arch += ", AMD64-basierter Prozessor";
                    }
                }
                else
                {
                    arch += ", IA-32-basierter Prozessor";
                }
                platform = Info.Windows.Platform;
                pkey = Info.Windows.ProductKey;
                pid = Info.Windows.ProductID;
                // BootMode is read once into mode. A value outside the four listed cases leaves
                // bmode unchanged, which is null on the first run.
                Helper.BootMode mode = Info.Boot.BootMode;
                if (mode == Helper.BootMode.Normal)
                {
                    bmode = "Normal";
                }
                else if (mode == Helper.BootMode.SafeMode)
                {
                    bmode = "Abgesicherter Modus";
                }
                else if (mode == Helper.BootMode.SafeModeWithNetwork)
                {
                    bmode = "Abgesicherter Modus mit Netzwerktreibern";
                }
                else if (mode == Helper.BootMode.Unknown)
                {
                    bmode = "Unbekannt";
                }
                lang = Info.Windows.Language;
                // Null makes every binding read its property again, including fields that other
                // tasks may not have filled yet.
                NotifyPropertyChanged(null);
            });
            Task compinf = new Task(() =>
            {
                cname = Info.Computer.ComputerName;
                pname = Info.Computer.DeviceName;
                pfam = Info.Computer.DeviceFamily;
                manuf = Info.Computer.DeviceManufacturer;
                descr = Info.Computer.Description;
                wkgrp = Info.Computer.Workgroup;
                lip = Info.Network.LocalIP;
                // If reading PublicIP throws any exception, the catch stores a fixed German
                // message instead, so the remaining computer fields are still set and the
                // notification is still raised.
                try
                {
                    pip = Info.Network.PublicIP;
                }
                catch
                {
                    pip = "Konnte nicht ermittelt werden.";
                }
                if (Info.Network.NetworkConnected)
                {
                    netcon = "Netzwerkverbindung hergestellt";
                }
                else
                {
                    netcon = "Keine Verbindung hergestellt";
                }
                // Interface names are collected in enumeration order. NetIndex enumerates the
                // interfaces again itself and never reads this array.
                List<string> ins = new List<string>();
                foreach (NetworkInterface nwInterface in Info.Network.EnumerateInterfaces())
                {
                    ins.Add(nwInterface.Name);
                }
                interfaces = ins.ToArray();
                NotifyPropertyChanged(null);
            });
            Task cpuinf = new Task(() =>
            {
                cpuname = Info.Processor.Name;
                freq = Info.Processor.ClockSpeed;
                StringBuilder sb = new StringBuilder();
                string pretemp = "";
                // Collects readings until one equals the reading just before it, then stops the
                // whole loop. Readings "45", "47", "47", "50" give "45,47"; the later "50" is
                // never reached.
                foreach (string value in Info.Processor.Temperature)
                {
                    if (value == pretemp)
                        break;
                    sb.Append(value + ",");
                    pretemp = value;
                }
                // Removes the comma after the last reading. No readings at all give an empty
                // string.
                temp = sb.ToString().TrimEnd(',');
                cores = Info.Processor.Cores.ToString();
                lcores = Info.Processor.LogicalProcessors.ToString();
                // Uses the same Intel/AMD64/IA-32 choice as the architecture text in wininf, but
                // without the OS part.
                if (Info.Processor.Architecture == Helper.Architecture.x64)
                {
                    if (Info.Processor.Name.Contains("Intel"))
                    {
                        cpuarch = "Intel 64-basierter Prozessor";
                    }
                    else
                    {
                        cpuarch = "AMD64-basierter Prozessor";
                    }
                }
                else
                {
                    cpuarch = "IA-32-basierter Prozessor";
                }
                l2 = Info.Processor.L2CacheSize;
                l3 = Info.Processor.L3CacheSize;
                vid = Info.Processor.VendorID;
                devid = Info.Processor.DeviceID;
                extfreq = Info.Processor.ExternalClockSpeed;
                cpuid = Info.Processor.ID;
                rev = Info.Processor.Revision;
                NotifyPropertyChanged(null);
            });
            Task biosinf = new Task(() =>
            {
                biosname = Info.BIOS.Name;
                biosversion = Info.BIOS.Version;
                bsernum = Info.BIOS.SerialNumber;
                bmanuf = Info.BIOS.Manufacturer;
                brdate = Info.BIOS.ReleaseDate;
                clang = Info.BIOS.CurrentLanguage;
                slangs = "";
                // The loop variable lang hides the field of the same name, so the Windows language
                // written by wininf is not touched here.
                foreach (string lang in Info.BIOS.Languages)
                {
                    slangs += lang + ", ";
                }
                // Languages "a" and "b" give "a, b, "; Trim drops the final space and TrimEnd the
                // final comma, which leaves "a, b". An empty list gives an empty string.
                slangs = slangs.Trim().TrimEnd(',');
                tos = Info.BIOS.TargetOS.ToString();

                // Logical, physical and optical drive names are listed in enumeration order. Each
                // index setter indexes a fresh enumeration of the same kind.
                List<string> ldrvs = new List<string>();
                foreach (Info.Drives.LogicalDrive drive in Info.Drives.LogicalDrive.EnumerateDrives())
                {
                    ldrvs.Add(drive.Name);
                }
                lgdrvs = ldrvs.ToArray();

                List<string> pdrvs = new List<string>();
                foreach (Info.Drives.PhysicalDrive pdrive in Info.Drives.PhysicalDrive.EnumerateDrives())
                {
                    pdrvs.Add(pdrive.Caption);
                }
                physdrvs = pdrvs.ToArray();

                List<string> odrvs = new List<string>();
                foreach (Info.Drives.OpticalDrive odrive in Info.Drives.OpticalDrive.EnumerateDrives())
                {
                    odrvs.Add(odrive.Name);
                }
                optdrvs = odrvs.ToArray();
                NotifyPropertyChanged(null);
            });

            // The tasks are started in this order, but nothing waits for them or orders their
            // completion.
            wininf.Start();
            compinf.Start();
            cpuinf.Start();
            biosinf.Start();
        }

        #region Windows Version
        /// <summary>
        /// Each Win*State getter reads Info.Windows.Name directly rather than the osname field, so
        /// it works before any task has finished. Hidden keeps the element's layout space, unlike
        /// Collapsed.
        /// </summary>
        public Visibility WinVistaState
        {
            get
            {
                if (Info.Windows.Name.Contains("Windows Vista"))
                {
                    return Visibility.Visible;
                }
                else
                {
                    return Visibility.Hidden;
                }
            }
        }

        public Visibility Win7State
        {
            get
            {
                if (Info.Windows.Name.Contains("Windows 7"))
                {
                    return Visibility.Visible;
                }
                else
                {
                    return Visibility.Hidden;
                }
            }
        }

        public Visibility Win8State
        {
            get
            {
                // Contains also matches longer names such as "Windows 8.1".
                if (Info.Windows.Name.Contains("Windows 8"))
                {
                    return Visibility.Visible;
                }
                else
                {
                    return Visibility.Hidden;
                }
            }
        }

        public Visibility Win10State
        {
            get
            {
                if (Info.Windows.Name.Contains("Windows 10"))
                {
                    return Visibility.Visible;
                }
                else
                {
                    return Visibility.Hidden;
                }
            }
        }

        /// <summary>
        /// The getters without setters from here on return fields written by Fetching. They refresh
        /// only when a Fetching task raises its all-properties notification.
        /// </summary>
        public string OSName
        {
            get
            {
                return osname;
            }
        }
        public string Version
        {
            get
            {
                return version;
            }
        }
        public string Codename
        {
            get
            {
                return codename;
            }
        }
        /// <summary>
        /// Returns the combined OS-bitness and processor text built in wininf, not just the
        /// processor part, which CPUArch returns.
        /// </summary>
        public string Architecture
        {
            get
            {
                return arch;
            }
        }
        public string Platform
        {
            get
            {
                return platform;
            }
        }
        public string ProductKey
        {
            get
            {
                return pkey;
            }
        }
        public string ProductID
        {
            get
            {
                return pid;
            }
        }
        public string Bootmode
        {
            get
            {
                return bmode;
            }
        }
        public string Language
        {
            get
            {
                return lang;
            }
        }
        #endregion

        #region Computer
        public string Computername
        {
            get
            {
                return cname;
            }
        }
        public string Productname
        {
            get
            {
                return pname;
            }
        }
        public string Productfamily
        {
            get
            {
                return pfam;
            }
        }
        public string Manufacturer
        {
            get
            {
                return manuf;
            }
        }
        public string Description
        {
            get
            {
                return descr;
            }
        }
        public string Workgroup
        {
            get
            {
                return wkgrp;
            }
        }
        #endregion

        #region Processor
        public string CPUName
        {
            get
            {
                return cpuname;
            }
        }
        public string Frequency
        {
            get
            {
                return freq;
            }
        }
        /// <summary>
        /// The setter ignores its value; it reads the temperatures again, the same way Fetching
        /// does, and raises a notification. The getter returns the last text read.
        /// </summary>
        public string Temperature
        {
            get
            {
                return temp;
            }
            set
            {
                StringBuilder sb = new StringBuilder();
                string pretemp = "";
                foreach (string reading in Info.Processor.Temperature)
                {
                    if (reading == pretemp)
                        break;
                    sb.Append(reading + ",");
                    pretemp = reading;
                }
                temp = sb.ToString().TrimEnd(',');
                // With no argument, CallerMemberName supplies "Temperature", so each timer tick
                // refreshes only this binding.
                NotifyPropertyChanged();
            }
        }
        public string Cores
        {
            get
            {
                return cores;
            }
        }
        public string LogicalCPUs
        {
            get
            {
                return lcores;
            }
        }
        public string CPUArch
        {
            get
            {
                return cpuarch;
            }
        }
        public string L2Cache
        {
            get
            {
                return l2;
            }
        }
        public string L3Cache
        {
            get
            {
                return l3;
            }
        }
        public string VendorID
        {
            get
            {
                return vid;
            }
        }
        public string DeviceID
        {
            get
            {
                return devid;
            }
        }
        public string ExtFrequency
        {
            get
            {
                return extfreq;
            }
        }
        public string CPUID
        {
            get
            {
                return cpuid;
            }
        }
        public string Revision
        {
            get
            {
                return rev;
            }
        }
        #endregion

        #region RAM & DIMM
        /// <summary>
        /// Total figures have no setter, so the timer does not refresh them. Info.Ram is queried
        /// each time a binding reads them: at first binding and after each all-properties
        /// notification.
        /// </summary>
        public string TotalPhysicalRam
        {
            get
            {
                return Info.Ram.TotalPhysicalMemory + " MiB";
            }
        }
        public string TotalVirtualRam
        {
            get
            {
                return Info.Ram.TotalVirtualMemory + " MiB";
            }
        }
        public string AvailPhysicalRam
        {
            get
            {
                return Info.Ram.AvailablePhysicalMemory + " MiB";
            }
            // The private setter exists only so the timer can raise this notification. The
            // assigned value is discarded and the getter queries Info.Ram again.
            private set
            {
                NotifyPropertyChanged();
            }
        }
        public string AvailVirtualRam
        {
            get
            {
                return Info.Ram.AvailableVirtualMemory + " MiB";
            }
            private set
            {
                NotifyPropertyChanged();
            }
        }
        public string UsedRam
        {
            get
            {
                return Info.Ram.UsedRAM + " MiB";
            }
            private set
            {
                NotifyPropertyChanged();
            }
        }

        #region DIMM
        /// <summary>
        /// Enumerates the memory modules again on every read and lists each one's Bank text.
        /// DIMMInfo indexes its own fresh enumeration with DIMMIndex.
        /// </summary>
        public string[] DIMMs
        {
            get
            {
                List<string> mods = new List<string>();
                foreach (Info.DIMM dimm in Info.DIMM.EnumerateDIMMs())
                {
                    mods.Add(dimm.Bank);
                }
                return mods.ToArray();
            }
        }
        public int DIMMIndex
        {
            get
            {
                return dimmIndex;
            }
            // Assigning DIMMInfo only raises its notification. The getter is then evaluated with
            // the current dimmIndex, so the new index is stored before the notification fires.
            set
            {
                dimmIndex = value;
                DIMMInfo = "";
                NotifyPropertyChanged();
            }
        }
        public string DIMMInfo
        {
            get
            {
                StringBuilder sb = new StringBuilder();
                // An index outside the enumeration throws from inside this getter, for example
                // when no module is found and DIMMIndex is 0.
                Info.DIMM selected = Info.DIMM.EnumerateDIMMs()[DIMMIndex];
                sb.AppendLine("Beschriftung: " + selected.Caption);
                // Capacity is divided by 1024 twice, so 8589934592 shows as 8192 MiB.
                sb.AppendLine("Kapazität: " + (selected.Capacity / 1024 / 1024) + " MiB");
                sb.AppendLine("Datenbreite: " + selected.DataWidth + " Bits");
                sb.AppendLine("Beschreibung: " + selected.Description);
                sb.AppendLine("Geräteposition: " + selected.DeviceLocator);
                sb.AppendLine("Formfaktor: " + selected.FormFactor);
                sb.AppendLine("Austauschbar im Betrieb: " + selected.IsHotSwappable);
                sb.AppendLine("Hersteller: " + selected.Manufacturer);
                sb.AppendLine("Speichertyp: " + selected.MemoryType);
                sb.AppendLine("Modell: " + selected.Model);
                sb.AppendLine("Name: " + selected.Name);
                sb.AppendLine("Teilenummer: " + selected.PartNumber);
                sb.AppendLine("Reihenposition: " + selected.PositionInRow);
                sb.AppendLine("In Betrieb: " + selected.IsPoweredOn);
                sb.AppendLine("Entfernbar im Betrieb: " + selected.IsRemovable);
                sb.AppendLine("Seriennummer: " + selected.SerialNumber);
                sb.AppendLine("SKU: " + selected.SKU);
                sb.AppendLine("Geschwindigkeit: " + selected.Speed + " MHz");
                sb.AppendLine("Status: " + selected.Status);
                sb.AppendLine("Gesamtbreite: " + selected.TotalWidth + " Bits");
                sb.AppendLine("Typdetail: " + selected.TypeDetail);
                sb.AppendLine("Version: " + selected.Version);
                return sb.ToString();
            }
            // The private setter only raises the notification; DIMMIndex uses it to make bindings
            // rebuild this text.
            private set
            {
                NotifyPropertyChanged();
            }
        }
        #endregion
        #endregion

        #region Network
        public string LocalIP
        {
            get
            {
                return lip;
            }
        }
        /// <summary>
        /// Holds either the address from Info.Network.PublicIP or the fallback message set when
        /// that call threw.
        /// </summary>
        public string PublicIP
        {
            get
            {
                return pip;
            }
        }
        public string Network
        {
            get
            {
                return netcon;
            }
        }
        /// <summary>
        /// Null until the compinf task has finished.
        /// </summary>
        public string[] NetInterfaces
        {
            get
            {
                return interfaces;
            }
        }
        /// <summary>
        /// Enumerates the adapters again and takes position value. An out-of-range value throws
        /// before any property or netIndex changes.
        /// </summary>
        public int NetIndex
        {
            get
            {
                return netIndex;
            }
            set
            {
                NetworkInterface nw = Info.Network.EnumerateInterfaces()[value];
                // FormatMAC returns an empty string for an address that is not 12 hex digits long.
                NetMAC = FormatMAC(nw.GetPhysicalAddress().ToString());
                // The four try blocks are independent. If one group throws, its property keeps the
                // text of the previously selected adapter (null on the first call), and the other
                // groups are still filled.
                try
                {
                    string ips = "";
                    foreach (UnicastIPAddressInformation ip in nw.GetIPProperties().UnicastAddresses)
                    {
                        ips += ip.Address + ", ";
                    }
                    NetIP = ips.Trim().TrimEnd(',');
                }
                catch { }
                try
                {
                    // The local dns hides the field dns, which NetDNS writes. This string goes to
                    // NetDNSServer.
                    string dns = "";
                    foreach (IPAddress dservers in nw.GetIPProperties().DnsAddresses)
                    {
                        dns += dservers + ", ";
                    }
                    NetDNSServer = dns.Trim().TrimEnd(',');
                }
                catch { }
                try
                {
                    string gways = "";
                    // The loop variable gateway hides the field gateway, which is written only
                    // through NetGateway.
                    foreach (GatewayIPAddressInformation gateway in nw.GetIPProperties().GatewayAddresses)
                    {
                        gways += gateway.Address + ", ";
                    }
                    NetGateway = gways.Trim().TrimEnd(',');
                }
                catch { }
                try
                {
                    // DHCP and DNS share one try block, so if the IPv4 lookup throws, NetDNS is
                    // not updated either.
                    if (nw.GetIPProperties().GetIPv4Properties().IsDhcpEnabled)
                    {
                        NetDHCP = "Aktiviert";
                    }
                    else
                    {
                        NetDHCP = "Deaktiviert";
                    }
                    if (nw.GetIPProperties().IsDnsEnabled)
                    {
                        NetDNS = "Aktiviert";
                    }
                    else
                    {
                        NetDNS = "Deaktiviert";
                    }
                }
                catch { }
                // The index is stored only after every detail property has been attempted, and
                // then the NetIndex binding is notified.
                netIndex = value;
                NotifyPropertyChanged();
            }
        }
        /// <summary>
        /// The private setters of the network detail properties store the value and notify. Only
        /// NetIndex assigns them.
        /// </summary>
        public string NetMAC
        {
            get
            {
                return mac;
            }
            private set
            {
                mac = value;
                NotifyPropertyChanged();
            }
        }
        public string NetIP
        {
            get
            {
                return ip;
            }
            private set
            {
                ip = value;
                NotifyPropertyChanged();
            }
        }
        public string NetDNSServer
        {
            get
            {
                return dnsserver;
            }
            private set
            {
                dnsserver = value;
                NotifyPropertyChanged();
            }
        }
        public string NetGateway
        {
            get
            {
                return gateway;
            }
            private set
            {
                gateway = value;
                NotifyPropertyChanged();
            }
        }
        public string NetDHCP
        {
            get
            {
                return dhcp;
            }
            private set
            {
                dhcp = value;
                NotifyPropertyChanged();
            }
        }
        public string NetDNS
        {
            get
            {
                return dns;
            }
            private set
            {
                dns = value;
                NotifyPropertyChanged();
            }
        }
        #endregion

        #region BIOS
        /// <summary>
        /// Returns the BIOS name. This property is called Name, not a BIOS-prefixed name like its
        /// neighbours.
        /// </summary>
        public string Name
        {
            get
            {
                return biosname;
            }
        }
        public string BIOSVersion
        {
            get
            {
                return biosversion;
            }
        }
        public string SerialNumber
        {
            get
            {
                return bsernum;
            }
        }
        public string BIOSManufacturer
        {
            get
            {
                return bmanuf;
            }
        }
        public string ReleaseDate
        {
            get
            {
                return brdate;
            }
        }
        public string BIOSLanguage
        {
            get
            {
                return clang;
            }
        }
        public string SupportedLangs
        {
            get
            {
                return slangs;
            }
        }
        public string TargetOS
        {
            get
            {
                return tos;
            }
        }
        #endregion

        #region Drives
        #region Logical Drive
        /// <summary>
        /// Null until the biosinf task has finished, which also builds the physical and optical
        /// lists.
        /// </summary>
        public string[] LogDrives
        {
            get
            {
                return lgdrvs;
            }
        }
        public int LogDriveIndex
        {
            get
            {
                return ldIndex;
            }
            set
            {
                // Fresh enumeration indexed by value. An out-of-range value throws before any
                // detail property or ldIndex changes.
                Info.Drives.LogicalDrive ldrive = Info.Drives.LogicalDrive.EnumerateDrives()[value];

                LogCaption = ldrive.VolumeLabel;
                // TotalSize is shown in two units. 536870912000 gives "500 GiB (512000 MiB)".
                LogCapacity = (ldrive.TotalSize / 1024 / 1024 / 1024) + " GiB (" + (ldrive.TotalSize / 1024 / 1024) + " MiB)";
                // Free space uses the same two-unit format as the capacity above.
                LogFreeSpace = (ldrive.TotalFreeSpace / 1024 / 1024 / 1024) + " GiB (" + (ldrive.TotalFreeSpace / 1024 / 1024) + " MiB)";
                LogFileSystem = ldrive.Format;
                LogDriveType = ldrive.Type;
                LogRootDir = ldrive.RootDirectory;

                // The index is stored after all six detail properties have been set and notified.
                ldIndex = value;
                NotifyPropertyChanged();
            }
        }
        /// <summary>
        /// The private setters of the logical-drive detail properties store the value and notify.
        /// Only LogDriveIndex assigns them.
        /// </summary>
        public string LogCaption
        {
            get
            {
                return logCaption;
            }
            private set
            {
                logCaption = value;
                NotifyPropertyChanged();
            }
        }
        public string LogCapacity
        {
            get
            {
                return logCapacity;
            }
            private set
            {
                logCapacity = value;
                NotifyPropertyChanged();
            }
        }
        public string LogFreeSpace
        {
            get
            {
                return logFreeSpace;
            }
            private set
            {
                logFreeSpace = value;
                NotifyPropertyChanged();
            }
        }
        public string LogFileSystem
        {
            get
            {
                return logFileSystem;
            }
            private set
            {
                logFileSystem = value;
                NotifyPropertyChanged();
            }
        }
        public string LogDriveType
        {
            get
            {
                return logDriveType;
            }
            private set
            {
                logDriveType = value;
                NotifyPropertyChanged();
            }
        }
        public string LogRootDir
        {
            get
            {
                return logRootDir;
            }
            private set
            {
                logRootDir = value;
                NotifyPropertyChanged();
            }
        }
        #endregion

        #region Physical Drive
        public string[] PhysDrives
        {
            get
            {
                return physdrvs;
            }
        }
        public int PhysDriveIndex
        {
            get
            {
                return pdIndex;
            }
            set
            {
                // Same lookup pattern as LogDriveIndex. An out-of-range value throws before
                // anything changes.
                Info.Drives.PhysicalDrive pdrive = Info.Drives.PhysicalDrive.EnumerateDrives()[value];

                PhysName = pdrive.Name;
                // Size is assigned as it stands, without the unit conversion used for logical
                // drives.
                PhysCapacity = pdrive.Size;
                PhysInterface = pdrive.InterfaceType;
                PhysType = pdrive.MediaType;
                // The geometry values are converted with ToString and shown without units.
                PhysPartitions = pdrive.Partitions.ToString();
                PhysCylinders = pdrive.Cylinders.ToString();
                PhysHeads = pdrive.Heads.ToString();
                PhysSectors = pdrive.Sectors.ToString();
                PhysTracks = pdrive.Tracks.ToString();
                PhysTpC = pdrive.TracksPerCylinder.ToString();
                PhysSpT = pdrive.SectorsPerTrack.ToString();
                PhysBpS = pdrive.BytesPerSector.ToString();

                // Stored last, so the index only changes once every detail property has been set.
                pdIndex = value;
                NotifyPropertyChanged();
            }
        }
        /// <summary>
        /// The private setters of the physical-drive detail properties store the value and notify.
        /// Only PhysDriveIndex assigns them.
        /// </summary>
        public string PhysName
        {
            get
            {
                return physName;
            }
            private set
            {
                physName = value;
                NotifyPropertyChanged();
            }
        }
        public string PhysCapacity
        {
            get
            {
                return physCapacity;
            }
            private set
            {
                physCapacity = value;
                NotifyPropertyChanged();
            }
        }
        public string PhysInterface
        {
            get
            {
                return physInterface;
            }
            private set
            {
                physInterface = value;
                NotifyPropertyChanged();
            }
        }
        public string PhysType
        {
            get
            {
                return physType;
            }
            private set
            {
                physType = value;
                NotifyPropertyChanged();
            }
        }
        public string PhysPartitions
        {
            get
            {
                return physPartitions;
            }
            private set
            {
                physPartitions = value;
                NotifyPropertyChanged();
            }
        }
        public string PhysCylinders
        {
            get
            {
                return physCylinders;
            }
            private set
            {
                physCylinders = value;
                NotifyPropertyChanged();
            }
        }
        public string PhysHeads
        {
            get
            {
                return physHeads;
            }
            private set
            {
                physHeads = value;
                NotifyPropertyChanged();
            }
        }
        public string PhysSectors
        {
            get
            {
                return physSectors;
            }
            private set
            {
                physSectors = value;
                NotifyPropertyChanged();
            }
        }
        public string PhysTracks
        {
            get
            {
                return physTracks;
            }
            private set
            {
                physTracks = value;
                NotifyPropertyChanged();
            }
        }
        public string PhysTpC
        {
            get
            {
                return physTpC;
            }
            private set
            {
                physTpC = value;
                NotifyPropertyChanged();
            }
        }
        public string PhysSpT
        {
            get
            {
                return physSpT;
            }
            private set
            {
                physSpT = value;
                NotifyPropertyChanged();
            }
        }
        public string PhysBpS
        {
            get
            {
                return physBpS;
            }
            private set
            {
                physBpS = value;
                NotifyPropertyChanged();
            }
        }
        #endregion

        #region Optical Drive
        public string[] OptDrives
        {
            get
            {
                return optdrvs;
            }
        }
        public int OptDriveIndex
        {
            get
            {
                return odIndex;
            }
            set
            {
                // Only set from the constructor when at least one optical drive exists. Any
                // out-of-range value throws here before anything changes.
                Info.Drives.OpticalDrive odrive = Info.Drives.OpticalDrive.EnumerateDrives()[value];

                OptDescription = odrive.Description;
                OptDrive = odrive.Drive;
                // IDs longer than 48 characters are cut to their first 48 characters plus "...",
                // so a 60-character ID shows as 51 characters. An ID of exactly 48 characters is
                // kept whole.
                OptID = odrive.ID.Length > 48 ? odrive.ID.Substring(0, 48) + "..." : odrive.ID;
                OptManufacturer = odrive.Manufacturer;
                OptSerialNumber = odrive.SerialNumber;
                // MediaLoaded is turned into a German text for loaded or empty.
                if (odrive.MediaLoaded)
                {
                    OptMedium = "Geladen";
                }
                else
                {
                    OptMedium = "Kein Medium vorhanden";
                }
                OptMediumName = odrive.VolumeName;
                OptStatus = odrive.Status;

                // The index is stored after the eight detail properties have been set, then its
                // own binding is notified.
                odIndex = value;
                NotifyPropertyChanged();
            }
        }
        /// <summary>
        /// The private setters of the optical-drive detail properties store the value and notify.
        /// Only OptDriveIndex assigns them.
        /// </summary>
        public string OptDescription
        {
            get
            {
                return optDescription;
            }
            private set
            {
                optDescription = value;
                NotifyPropertyChanged();
            }
        }
        public string OptDrive
        {
            get
            {
                return optDrive;
            }
            private set
            {
                optDrive = value;
                NotifyPropertyChanged();
            }
        }
        public string OptID
        {
            get
            {
                return optID;
            }
            private set
            {
                optID = value;
                NotifyPropertyChanged();
            }
        }
        public string OptManufacturer
        {
            get
            {
                return optManufacturer;
            }
            private set
            {
                optManufacturer = value;
                NotifyPropertyChanged();
            }
        }
        public string OptSerialNumber
        {
            get
            {
                return optSerialNumber;
            }
            private set
            {
                optSerialNumber = value;
                NotifyPropertyChanged();
            }
        }
        public string OptMedium
        {
            get
            {
                return optMedium;
            }
            private set
            {
                optMedium = value;
                NotifyPropertyChanged();
            }
        }
        public string OptMediumName
        {
            get
            {
                return optMediumName;
            }
            private set
            {
                optMediumName = value;
                NotifyPropertyChanged();
            }
        }
        public string OptStatus
        {
            get
            {
                return optStatus;
            }
            private set
            {
                optStatus = value;
                NotifyPropertyChanged();
            }
        }
        #endregion
        #endregion
    }
}
