/*
 * Backs a WPF settings page by exposing read-only system information strings, two-way toggle
 * properties and a handful of commands for data binding. Almost every toggle reads its state live
 * from a Tweak facade on each get and writes straight back on set, then raises PropertyChanged
 * with the calling property's name. The constructor runs once and does the shared setup: it
 * derives the Windows-version flags, captures the main window handle, and snapshots the monitor
 * orientation and logon notice into plain properties. The commands then act on those snapshots,
 * which the view edits through bindings. Two properties (Taskbar and Gamma) keep a local cached
 * value instead of reading the system back, and the two Application properties talk to the Control
 * Panel helper and the per-user Run key directly.
 */
using System;
using System.ComponentModel;
using System.Windows.Input;
using System.Runtime.CompilerServices;
using System.Collections.ObjectModel;
using TweakUtils.Views;
using TweakUtils;
using System.Windows.Interop;
using System.Windows;
using Microsoft.Win32;
using System.Windows.Forms;
using TweakAPI;
using TweakAPI.Helper;

namespace TweakUtils.ViewModels
{
    public class HomeViewModel : INotifyPropertyChanged
    {
        /// <summary>
        /// Stays null until a binding or other listener subscribes, which is why
        /// NotifyPropertyChanged checks it before raising.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// The compiler fills propertyName with the calling member's name, so a setter can call
        /// this with no argument and notify for itself. A call from any other member without an
        /// argument would report that member's name instead.
        /// </summary>
        public void NotifyPropertyChanged([CallerMemberName] string propertyName = "")
        {
            // With no subscribers the event field is null and invoking it would throw a
            // NullReferenceException, so raising is skipped in that case.
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        /// <summary>
        /// Filled once in the constructor and never refreshed. WindowInteropHelper.Handle is
        /// IntPtr.Zero until the window's native handle exists, so whether the main window was
        /// already created at construction decides what TurnOffMonitor sends.
        /// </summary>
        public IntPtr handle;
        /// <summary>
        /// The four labels are ordered to match the indices 0 to 3 that ChangeOrientation maps to
        /// orientation values. The order is fixed by the constructor and must stay aligned with
        /// that mapping.
        /// </summary>
        public ObservableCollection<string> DisplayOrientation { get; set; }
        /// <summary>
        /// These flags, Orientation, Title and Message are auto-properties that raise no
        /// PropertyChanged. Bound views only see the value present when they first read it, unless
        /// they write it themselves. Within this class the version flags are not consulted before
        /// any tweak is written.
        /// </summary>
        public bool IsWin8 { get; set; }
        public bool IsWin81 { get; set; }
        public bool IsWin10 { get; set; }
        public bool IsWin8Or10 { get; set; }
        public bool IsWin81Or10 { get; set; }
        /// <summary>
        /// Index into DisplayOrientation. The constructor's int cast and ChangeOrientation's
        /// mapping agree only if LANDSCAPE, PORTRAIT, LANDSCAPE_FLIPPED and PORTRAIT_FLIPPED
        /// convert to 0, 1, 2 and 3.
        /// </summary>
        public int Orientation { get; set; }
        /// <summary>
        /// Editable copy of the logon notice title. It is sent back to the system only when
        /// SetLogonMessage runs, not on each edit.
        /// </summary>
        public string Title { get; set; }
        public string Message { get; set; }
        /// <summary>
        /// Each command is created once in the constructor; the private setters keep views from
        /// replacing them.
        /// </summary>
        public ICommand MoreInformation { get; private set; }
        public ICommand TurnOffMonitor { get; private set; }
        public ICommand OpenDiscDrive { get; private set; }
        public ICommand ChangeOrientation { get; private set; }
        public ICommand SetLogonMessage { get; private set; }
        public HomeViewModel() 
        {
            // Index order matters: position 0 is landscape, 1 portrait, 2 flipped landscape, 3
            // flipped portrait, matching ChangeOrientation.
            DisplayOrientation = new ObservableCollection<string>() { "Querformat", "Hochformat", "Querformat (gedreht)", "Hochformat (gedreht)" };
            // This is a substring test on the version string, so a version containing "6.3" also
            // sets IsWin8. For example, "6.3" passes both this check and the next one, leaving
            // IsWin8, IsWin8Or10, IsWin81 and IsWin81Or10 all true.
            if(Info.Windows.Version.Contains("6.2") || Info.Windows.Version.Contains("6.3"))
            {
                IsWin8 = true;
                IsWin8Or10 = true;
            }
            if (Info.Windows.Version.Contains("6.3"))
            {
                IsWin81 = true;
                IsWin81Or10 = true;
            }
            // Windows 10 is detected by product name rather than version. It sets only the
            // combined flags and IsWin10, so IsWin8 and IsWin81 stay false unless a version check
            // also matched.
            if (Info.Windows.Name.Contains("Windows 10")) {
                IsWin10= true;
                IsWin8Or10 = true;
                IsWin81Or10 = true;
            }
            // Requires Application.Current.MainWindow to be set already. A null main window would
            // make the WindowInteropHelper constructor fail, so this view model must be built
            // after the main window is assigned.
            handle = new WindowInteropHelper(System.Windows.Application.Current.MainWindow).Handle;
            // Snapshot only: later orientation changes made outside this class are not reflected,
            // because Orientation is never re-read.
            Orientation = (int) Tweak.Monitor.Orientation;
            // Read once here; Title and Message then diverge from the system value until
            // SetLogonMessage writes them back.
            LogonMessage legalNotice = Tweak.Logon.Message;
            Title = legalNotice.Title;
            Message = legalNotice.Message;
            // ShowDialog blocks the command until the info window closes, so the view stays modal
            // during that time.
            MoreInformation = new RelayCommand(() => 
            {
                InfoWindow infoWindow = new InfoWindow();
                infoWindow.ShowDialog();
            });
            // Uses the handle captured in the constructor, not the handle of whichever window is
            // current when the command runs.
            TurnOffMonitor = new RelayCommand(() =>
            {
                Tweak.Monitor.SetMonitorStatus(handle, MonitorState.OFF);
            });
            OpenDiscDrive = new RelayCommand(() =>
            {
                Tweak.Devices.OpenOpticalDrive();
            });
            // Applies whichever index the view has bound into Orientation. Any value outside 0 to
            // 3, such as -1 from an empty selection, matches no branch and leaves the monitor
            // unchanged without an error.
            ChangeOrientation = new RelayCommand(() =>
            {
                if (Orientation == 0)
                {
                    Tweak.Monitor.Orientation = TweakAPI.Helper.Orientation.LANDSCAPE;
                } 
                else if (Orientation == 1)
                {
                    Tweak.Monitor.Orientation = TweakAPI.Helper.Orientation.PORTRAIT;
                }
                else if (Orientation == 2)
                {
                    Tweak.Monitor.Orientation = TweakAPI.Helper.Orientation.LANDSCAPE_FLIPPED;
                }
                else if (Orientation == 3)
                {
                    Tweak.Monitor.Orientation = TweakAPI.Helper.Orientation.PORTRAIT_FLIPPED;
                }
            });
            // Builds a fresh LogonMessage from the current Title and Message, so both fields are
            // written together even if only one was edited. Null values from the view are passed
            // through unchanged.
            SetLogonMessage = new RelayCommand(() =>
            {
                Tweak.Logon.Message = new LogonMessage()
                {
                    Title = Title,
                    Message = Message
                };
            });
        }

        #region Overview
        /// <summary>
        /// Recomputed on every read with no caching. It concatenates name and version, for example
        /// a name "N" with version "6.3" gives "N (6.3)".
        /// </summary>
        public string OSVer
        {
            get
            {
                return Info.Windows.Name + " (" + Info.Windows.Version + ")";
            }
        }
        /// <summary>
        /// The memory figure is inserted as-is and labelled MiB. A processor name "P" with a figure
        /// of 8192 yields "P (8192 MiB RAM)".
        /// </summary>
        public string CPURAM
        {
            get
            {
                return Info.Processor.Name + " (" + Info.Ram.TotalPhysicalMemory + " MiB RAM)";
            }
        }
        public string OS
        {
            get
            {
                return Info.Windows.Name;
            }
        }
        /// <summary>
        /// Builds two comma-separated parts. The first depends only on the OS architecture; any
        /// value other than ARCHITECTURE64 counts as 32-bit. The second depends on the processor: a
        /// 64-bit processor whose name contains "Intel" gets the Intel label, and every other
        /// 64-bit processor gets the AMD64 label. For example, a 64-bit OS on a 64-bit Intel CPU
        /// gives "64-Bit-Betriebssystem, Intel 64-basierter Prozessor".
        /// </summary>
        public string Arch
        {
            get
            {
                string output = "";
                if (Info.Windows.Architecture == TweakAPI.Helper.Architecture.ARCHITECTURE64)
                {
                    output += "64-Bit-Betriebssystem";
                }
                else
                {
                    output += "32-Bit-Betriebssystem";
                }
                // A 64-bit processor under a 32-bit OS still gets a 64-bit processor label,
                // because the two checks are independent.
                if (Info.Processor.Architecture == TweakAPI.Helper.Architecture.ARCHITECTURE64)
                {
                    if (Info.Processor.Name.Contains("Intel"))
                    {
                        output += ", Intel 64-basierter Prozessor";
                    }
                    else
                    {
                        output += ", AMD64-basierter Prozessor";
                    }
                }
                else
                {
                    output += ", IA-32-basierter Prozessor";
                }
                return output;
            }
        }
        public string Computername
        {
            get
            {
                return Info.Computer.ComputerName;
            }
        }
        /// <summary>
        /// Maps the four known BootMode values to German labels. Any other value falls through to
        /// null, which a binding shows as empty.
        /// </summary>
        public string Bootmode
        {
            get
            {
                BootMode mode = Info.Boot.BootMode;
                if (mode == BootMode.STANDARD_BOOT)
                {
                    return "Normal";
                }
                else if (mode == BootMode.SAFE_BOOT)
                {
                    return "Abgesicherter Modus";
                }
                else if (mode == BootMode.SAFE_BOOT_WITH_NETWORK)
                {
                    return "Abgesicherter Modus mit Netzwerktreibern";
                }
                else if (mode == BootMode.UNKNOWN)
                {
                    return "Unbekannt";
                }
                return null;
            }
        }
        /// <summary>
        /// Comes from the current process's environment, so it names the account this program runs
        /// under.
        /// </summary>
        public string User
        {
            get
            {
                return Environment.UserName;
            }
        }
        public string Domain
        {
            get
            {
                return Environment.UserDomainName;
            }
        }
        /// <summary>
        /// Takes the size from CurrentResolution but the name from the first entry of
        /// EnumerateScreens. If that enumeration is empty, the [0] index throws instead of
        /// returning a string.
        /// </summary>
        public string Resolution
        {
            get
            {
                Info.Resolution resolution = Info.Resolution.CurrentResolution;
                return resolution.Width + "x" + resolution.Height + " (" + Info.Display.EnumerateScreens()[0].Name + ")";
            }
        }
        /// <summary>
        /// Re-evaluated on each read, but no PropertyChanged is raised when connectivity changes,
        /// so a bound view keeps its first value.
        /// </summary>
        public string Network
        {
            get
            {
                if (Info.Network.NetworkConnected)
                {
                    return "Verbindung hergestellt";
                }
                else
                {
                    return "Keine Verbindung hergestellt";
                }
            }
        }
        #endregion

        #region General
        /// <summary>
        /// Pattern for the toggles below: get queries the Tweak facade on every read, so the view
        /// reflects the live setting. Set writes first and notifies afterwards. If the write
        /// throws, no notification is raised and the binding keeps its own value.
        /// </summary>
        public bool GodMode
        {
            get
            {
                return Tweak.General.GodMode;
            }
            set
            {
                Tweak.General.GodMode = value;
                NotifyPropertyChanged();
            }
        }

        public bool DeleteConfirmation
        {
            get
            {
                return Tweak.General.DeleteConfirmation;
            }
            set
            {
                Tweak.General.DeleteConfirmation = value;
                NotifyPropertyChanged();
            }
        }

        /// <summary>
        /// Bound under a different name from the facade member it forwards to (AutoReboot);
        /// renaming either side breaks only the XAML binding, not this code.
        /// </summary>
        public bool RestartForUpdate
        {
            get
            {
                return Tweak.General.AutoReboot;
            }
            set
            {
                Tweak.General.AutoReboot = value;
                NotifyPropertyChanged();
            }
        }

        public bool TaskMgr
        {
            get
            {
                return Tweak.General.TaskManager;
            }
            set
            {
                Tweak.General.TaskManager = value;
                NotifyPropertyChanged();
            }
        }
        public bool WinX
        {
            get
            {
                return Tweak.General.WinX;
            }
            set
            {
                Tweak.General.WinX = value;
                NotifyPropertyChanged();
            }
        }
        public bool WebSearch
        {
            get
            {
                return Tweak.General.WebSearchPrompt;
            }
            set
            {
                Tweak.General.WebSearchPrompt = value;
                NotifyPropertyChanged();
            }
        }

        public bool UpdateInstallForce
        {
            get
            {
                return Tweak.General.AUAsDefaultShutdown;
            }
            set
            {
                Tweak.General.AUAsDefaultShutdown = value;
                NotifyPropertyChanged();
            }
        }

        public bool RestartAfterCrash
        {
            get
            {
                return Tweak.General.CrashReboot;
            }
            set
            {
                Tweak.General.CrashReboot = value;
                NotifyPropertyChanged();
            }
        }

        /// <summary>
        /// Maps a two-state checkbox onto a numeric setting. It reads true only when the value is
        /// exactly 2000, so a value such as 5000 shows as unchecked.
        /// </summary>
        public bool AccelerateShutdown
        {
            get
            {
                if(Tweak.General.WaitToKillServiceTimeout == 2000)
                {
                    return true;
                }
                else
                {
                    return false;
                }
            }
            // Checking writes 2000 and unchecking writes 12000, so unchecking replaces any earlier
            // custom value (5000 becomes 12000).
            set
            {
                if(value == true)
                {
                    Tweak.General.WaitToKillServiceTimeout = 2000;
                } else
                {
                    Tweak.General.WaitToKillServiceTimeout = 12000;
                }
                NotifyPropertyChanged();
            }
        }

        public bool ErrorReporting
        {
            get
            {
                return Tweak.General.ErrorReporting;
            }
            set
            {
                Tweak.General.ErrorReporting = value;
                NotifyPropertyChanged();
            }
        }

        public bool FilePrintSharing
        {
            get
            {
                return Tweak.General.FilePrintSharing;
            }
            set
            {
                Tweak.General.FilePrintSharing = value;
                NotifyPropertyChanged();
            }
        }
        public bool ClearPageFile
        {
            get
            {
                return Tweak.General.ClearPageFile;
            }
            set
            {
                Tweak.General.ClearPageFile = value;
                NotifyPropertyChanged();
            }
        }

        public bool BootDefrag
        {
            get
            {
                return Tweak.General.BootDefragmentation;
            }
            set
            {
                Tweak.General.BootDefragmentation = value;
                NotifyPropertyChanged();
            }
        }

        public bool KernelPaging
        {
            get
            {
                return Tweak.General.KernelPaging;
            }
            set
            {
                Tweak.General.KernelPaging = value;
                NotifyPropertyChanged();
            }
        }

        public bool VerboseLogging
        {
            get
            {
                return Tweak.General.VerboseLogging;
            }
            set
            {
                Tweak.General.VerboseLogging = value;
                NotifyPropertyChanged();
            }
        }

        public bool MobilityCenter
        {
            get
            {
                return Tweak.General.MobilityCenter;
            }
            set
            {
                Tweak.General.MobilityCenter = value;
                NotifyPropertyChanged();
            }
        }

        public bool CrashOnCtrlScroll
        {
            get
            {
                return Tweak.General.CrashOnCtrlScroll;
            }
            set
            {
                Tweak.General.CrashOnCtrlScroll = value;
                NotifyPropertyChanged();
            }
        }
        /// <summary>
        /// Forwards to the facade member spelled SeperateExplorerProcess; the spelling must match
        /// on both sides for this to compile.
        /// </summary>
        public bool SeperateProcess
        {
            get
            {
                return Tweak.General.SeperateExplorerProcess;
            }
            set
            {
                Tweak.General.SeperateExplorerProcess = value;
                NotifyPropertyChanged();
            }
        }
        #endregion

        #region Desktop
        /// <summary>
        /// The Desktop region follows the same read-live, write-then-notify pattern, apart from
        /// Taskbar below.
        /// </summary>
        public bool DesktopVersion
        {
            get
            {
                return Tweak.Desktop.PaintDesktopVersion;
            }
            set
            {
                Tweak.Desktop.PaintDesktopVersion = value;
                NotifyPropertyChanged();
            }
        }
        public bool TrayItems
        {
            get
            {
                return Tweak.Desktop.DisplayTrayItems;
            }
            set
            {
                Tweak.Desktop.DisplayTrayItems = value;
                NotifyPropertyChanged();
            }
        }
        public bool WindowAnimation
        {
            get
            {
                return Tweak.Desktop.WindowAnimation;
            }
            set
            {
                Tweak.Desktop.WindowAnimation = value;
                NotifyPropertyChanged();
            }
        }
        public bool AeroShake
        {
            get
            {
                return Tweak.Desktop.AeroShake;
            }
            set
            {
                Tweak.Desktop.AeroShake = value;
                NotifyPropertyChanged();
            }
        }
        public bool Snap
        {
            get
            {
                return Tweak.Desktop.Snap;
            }
            set
            {
                Tweak.Desktop.Snap = value;
                NotifyPropertyChanged();
            }
        }
        /// <summary>
        /// True only for a delay of exactly 3000. Setting true writes 3000 and false writes 1000,
        /// so any other stored value, for example 2000, reads as false and is replaced by 1000 on
        /// the next uncheck.
        /// </summary>
        public bool SlowAeroPeek
        {
            get
            {
                if(Tweak.Desktop.AeroPeekDelayTime == 3000)
                {
                    return true;
                } else
                {
                    return false;
                }
            }
            set
            {
                if(value == true)
                {
                    Tweak.Desktop.AeroPeekDelayTime = 3000;
                } else
                {
                    Tweak.Desktop.AeroPeekDelayTime = 1000;
                }
                NotifyPropertyChanged();
            }
        }
        public bool NotificationBalloons
        {
            get
            {
                return Tweak.Desktop.NotificationBalloons;
            }
            set
            {
                Tweak.Desktop.NotificationBalloons = value;
                NotifyPropertyChanged();
            }
        }
        public bool LibrariesOnDesktop
        {
            get
            {
                return Tweak.Desktop.LibrariesOnDesktop;
            }
            set
            {
                Tweak.Desktop.LibrariesOnDesktop = value;
                NotifyPropertyChanged();
            } 
        }
        public bool RecycleBinOnComputer
        {
            get
            {
                return Tweak.Desktop.RecycleBinOnComputer; 
            }
            set
            {
                Tweak.Desktop.RecycleBinOnComputer = value;
                NotifyPropertyChanged();
            }
        }
        public bool DesktopPreview
        {
            get
            {
                return Tweak.Desktop.DesktopPreview;
            }
            set
            {
                Tweak.Desktop.DesktopPreview = value;
                NotifyPropertyChanged();
            }
        }
        /// <summary>
        /// Local cache starting at true regardless of the actual taskbar state. Taskbar's getter
        /// never asks the system, so the first read can disagree with reality until the setter
        /// runs.
        /// </summary>
        bool taskbar = true;
        public bool Taskbar
        {
            get
            {
                return taskbar;
            }
            // Writes to the system before updating the cache. If TaskbarVisible throws, the cache
            // and the view keep the old value.
            set
            {
                Tweak.Desktop.TaskbarVisible = value;
                taskbar = value;
                NotifyPropertyChanged();
            }
        }
        public bool CheckBoxSelection
        {
            get
            {
                return Tweak.Desktop.CheckBoxSelection;
            }
            set
            {
                Tweak.Desktop.CheckBoxSelection = value;
                NotifyPropertyChanged();
            }
        }
        #endregion

        #region Contextmenu
        /// <summary>
        /// Context-menu toggles forward one-to-one to Tweak.ContextMenu with the same read-live,
        /// write-then-notify order.
        /// </summary>
        public bool OpenCommandPromptHere
        {
            get
            {
                return Tweak.ContextMenu.OpenCommandPromptHere;
            }
            set
            {
                Tweak.ContextMenu.OpenCommandPromptHere = value;
                NotifyPropertyChanged();
            }
        }
        public bool CopyTo
        {
            get
            {
                return Tweak.ContextMenu.CopyTo;
            }
            set
            {
                Tweak.ContextMenu.CopyTo = value;
                NotifyPropertyChanged();
            }
        }
        public bool MoveTo
        {
            get
            {
                return Tweak.ContextMenu.MoveTo;
            }
            set
            {
                Tweak.ContextMenu.MoveTo = value;
                NotifyPropertyChanged();
            }
        }
        public bool SendTo
        {
            get
            {
                return Tweak.ContextMenu.SendTo;
            }
            set
            {
                Tweak.ContextMenu.SendTo = value;
                NotifyPropertyChanged();
            }
        }
        public bool CopyToClipboard
        {
            get
            {
                return Tweak.ContextMenu.CopyToClipboard;
            }
            set
            {
                Tweak.ContextMenu.CopyToClipboard = value;
                NotifyPropertyChanged();
            }
        }
        public bool MapNetworkDrive
        {
            get
            {
                return Tweak.ContextMenu.MapNetworkDrive;
            }
            set
            {
                Tweak.ContextMenu.MapNetworkDrive = value;
                NotifyPropertyChanged();
            }
        }
        public bool Defragment
        {
            get
            {
                return Tweak.ContextMenu.Defragment;
            }
            set
            {
                Tweak.ContextMenu.Defragment = value;
                NotifyPropertyChanged();
            }
        }
        public bool ControlPanel
        {
            get
            {
                return Tweak.ContextMenu.ControlPanel;
            }
            set
            {
                Tweak.ContextMenu.ControlPanel = value;
                NotifyPropertyChanged();
            }
        }
        public bool Encryption
        {
            get
            {
                return Tweak.ContextMenu.Encryption;
            }
            set
            {
                Tweak.ContextMenu.Encryption = value;
                NotifyPropertyChanged();
            }
        }
        public bool TakeOwnership
        {
            get
            {
                return Tweak.ContextMenu.TakeOwnership;
            }
            set
            {
                Tweak.ContextMenu.TakeOwnership = value;
                NotifyPropertyChanged();
            }
        }
        #endregion

        #region Devices
        /// <summary>
        /// Device toggles follow the same pattern; ScreenBrightness and Gamma below carry numbers
        /// instead of booleans.
        /// </summary>
        public bool DiskSpaceCheck
        {
            get
            {
                return Tweak.Devices.DiskSpaceCheck;
            }
            set
            {
                Tweak.Devices.DiskSpaceCheck = value;
                NotifyPropertyChanged();
            }
        }
        public bool DriveLetterFirst
        {
            get
            {
                return Tweak.Devices.DriveLetterFirst;
            }
            set
            {
                Tweak.Devices.DriveLetterFirst = value;
                NotifyPropertyChanged();
            }
        }
        /// <summary>
        /// The int passes straight through with no clamping here, so any range limits come from the
        /// Monitor facade or from the bound control.
        /// </summary>
        public int ScreenBrightness
        {
            get
            {
                return Tweak.Monitor.Brightness;
            }
            set
            {
                Tweak.Monitor.Brightness = value;
                NotifyPropertyChanged();
            }
        }
        /// <summary>
        /// Cached gamma starting at 10. The getter returns this cache, not the monitor's value, so
        /// the initial display is 10 whatever the real gamma is.
        /// </summary>
        uint gammaval = 10;
        public uint Gamma
        {
            get
            {
                return gammaval;
            }
            // Monitor first, cache second: if the monitor write throws, gammaval keeps the
            // previous value.
            set
            {
                Tweak.Monitor.Gamma = value;
                gammaval = value;
                NotifyPropertyChanged();
            }
        }
        #endregion

        #region ModernUI
        /// <summary>
        /// ModernUI toggles write unconditionally. Nothing here stops, say, Windows 10-only
        /// settings from being written on another version; the IsWin flags are left to the
        /// bindings.
        /// </summary>
        public bool LockScreen
        {
            get
            {
                return Tweak.ModernUI.EnableLockScreen;
            }
            set
            {
                Tweak.ModernUI.EnableLockScreen = value;  
                NotifyPropertyChanged();
            }
        }
        public bool CharmBar
        {
            get
            {
                return Tweak.ModernUI.EnableCharmBar;
            }
            set
            {
                Tweak.ModernUI.EnableCharmBar = value;
                NotifyPropertyChanged();
            }
        }
        public bool HotCorners
        {
            get
            {
                return Tweak.ModernUI.EnableHotCorners;
            }
            set
            {
                Tweak.ModernUI.EnableHotCorners = value;
                NotifyPropertyChanged();
            }
        }
        public bool UninstallFromStart
        {
            get
            {
                return Tweak.ModernUI.EnableUninstallFromStart;
            }
            set
            {
                Tweak.ModernUI.EnableUninstallFromStart = value;
                NotifyPropertyChanged();
            }
        }
        public bool ChangeStartBackground
        {
            get
            {
                return Tweak.ModernUI.EnableChangingStartBackground;
            }
            set
            {
                Tweak.ModernUI.EnableChangingStartBackground = value;
                NotifyPropertyChanged();
            }
        }
        public bool StartAnimation
        {
            get
            {
                return Tweak.ModernUI.StartScreenAnimation;
            }
            set
            {
                Tweak.ModernUI.StartScreenAnimation = value;
                NotifyPropertyChanged();
            }
        }
        public bool MetroSnap
        {
            get
            {
                return Tweak.ModernUI.AllowSnap;
            }
            set
            {
                Tweak.ModernUI.AllowSnap = value;
                NotifyPropertyChanged();
            }
        }
        public bool WindowsStore
        {
            get
            {
                return Tweak.ModernUI.WindowsStore;
            }
            set
            {
                Tweak.ModernUI.WindowsStore = value;
                NotifyPropertyChanged();
            }
        }
        /// <summary>
        /// Like the others, each get calls the facade again, so frequent re-reads by the view
        /// repeat the query.
        /// </summary>
        public bool BootToDesktop
        {
            get
            {
                return Tweak.ModernUI.BootToDesktop;
            }
            set
            {
                Tweak.ModernUI.BootToDesktop = value;
                NotifyPropertyChanged();
            }
        }
        public bool ShowApps
        {
            get
            {
                return Tweak.ModernUI.AllAppsOnStart;
            }
            set
            {
                Tweak.ModernUI.AllAppsOnStart = value;
                NotifyPropertyChanged();
            }
        }

        public bool DesktopBackgroundStart
        {
            get
            {
                return Tweak.ModernUI.DesktopBackgroundOnStart;
            }
            set
            {
                Tweak.ModernUI.DesktopBackgroundOnStart = value;
                NotifyPropertyChanged();
            }
        }

        public bool WindowsAppsBackup
        {
            get
            {
                return Tweak.ModernUI.WindowsAppsBackup;
            }
            set
            {
                Tweak.ModernUI.WindowsAppsBackup = value;
                NotifyPropertyChanged();
            }
        }

        public bool LibrariesOnComputer
        {
            get
            {
                return Tweak.ModernUI.LibrariesOnComputer;
            }
            set
            {
                Tweak.ModernUI.LibrariesOnComputer = value;
                NotifyPropertyChanged();
            }
        }

        public bool DesktopAppsFirst
        {
            get
            {
                return Tweak.ModernUI.DesktopAppsFirst;
            }
            set
            {
                Tweak.ModernUI.DesktopAppsFirst = value;
                NotifyPropertyChanged();
            }
        }

        public bool ColorOnLogonScreen
        {
            get
            {
                return Tweak.ModernUI.ColorOnLogonScreen;
            }
            set
            {
                Tweak.ModernUI.ColorOnLogonScreen = value;
                NotifyPropertyChanged();
            }
        }
        public bool DarkMode
        {
            get
            {
                return Tweak.ModernUI.DarkMode;
            }
            set
            {
                Tweak.ModernUI.DarkMode = value;
                NotifyPropertyChanged();
            }
        }

        public bool LegacyVolumeUI
        {
            get
            {
                return Tweak.ModernUI.LegacyVolumeUI;
            }
            set
            {
                Tweak.ModernUI.LegacyVolumeUI = value;
                NotifyPropertyChanged();
            }
        }

        /// <summary>
        /// The bound name uses the spelling Calender while the facade member is LegacyCalendarUI;
        /// bindings must use the Calender spelling.
        /// </summary>
        public bool LegacyCalenderUI
        {
            get
            {
                return Tweak.ModernUI.LegacyCalendarUI;
            }
            set
            {
                Tweak.ModernUI.LegacyCalendarUI = value;
                NotifyPropertyChanged();
            }
        }

        public bool LegacyBatteryUI
        {
            get
            {
                return Tweak.ModernUI.LegacyBatteryUI;
            }
            set
            {
                Tweak.ModernUI.LegacyBatteryUI = value;
                NotifyPropertyChanged();
            }
        }

        /// <summary>
        /// Exposed to the view as NotificationCenter while forwarding to ActionCenter.
        /// </summary>
        public bool NotificationCenter
        {
            get
            {
                return Tweak.ModernUI.ActionCenter;
            }
            set
            {
                Tweak.ModernUI.ActionCenter = value;
                NotifyPropertyChanged();
            }
        }

        public bool LegacyNotifications
        {
            get
            {
                return Tweak.ModernUI.BalloonNotifications;
            }
            set
            {
                Tweak.ModernUI.BalloonNotifications = value;
                NotifyPropertyChanged();
            }
        }
        /// <summary>
        /// The six ThisPC toggles each forward to their own facade member; setting one does not
        /// touch or notify the others.
        /// </summary>
        public bool ThisPC_Desktop
        {
            get
            {
                return Tweak.ModernUI.ThisPC_Desktop;
            }
            set
            {
                Tweak.ModernUI.ThisPC_Desktop = value;
                NotifyPropertyChanged();
            }
        }
        public bool ThisPC_Documents
        {
            get
            {
                return Tweak.ModernUI.ThisPC_Documents;
            }
            set
            {
                Tweak.ModernUI.ThisPC_Documents = value;
                NotifyPropertyChanged();
            }
        }
        public bool ThisPC_Downloads
        {
            get
            {
                return Tweak.ModernUI.ThisPC_Downloads;
            }
            set
            {
                Tweak.ModernUI.ThisPC_Downloads = value;
                NotifyPropertyChanged();
            }
        }
        public bool ThisPC_Music
        {
            get
            {
                return Tweak.ModernUI.ThisPC_Music;
            }
            set
            {
                Tweak.ModernUI.ThisPC_Music = value;
                NotifyPropertyChanged();
            }
        }
        public bool ThisPC_Pictures
        {
            get
            {
                return Tweak.ModernUI.ThisPC_Pictures;
            }
            set
            {
                Tweak.ModernUI.ThisPC_Pictures = value;
                NotifyPropertyChanged();
            }
        }
        public bool ThisPC_Videos
        {
            get
            {
                return Tweak.ModernUI.ThisPC_Videos;
            }
            set
            {
                Tweak.ModernUI.ThisPC_Videos = value;
                NotifyPropertyChanged();
            }
        }

        public bool OneDrive
        {
            get
            {
                return Tweak.ModernUI.OneDrive;
            }
            set
            {
                Tweak.ModernUI.OneDrive = value;
                NotifyPropertyChanged();
            }
        }
        /// <summary>
        /// These three taskbar properties are independent here. Setting one neither changes nor
        /// notifies the other two, so any mutual exclusion would have to live in the facade or the
        /// view.
        /// </summary>
        public bool TaskbarTransparency
        {
            get
            {
                return Tweak.ModernUI.TaskbarTransparency;
            }
            set
            {
                Tweak.ModernUI.TaskbarTransparency = value;
                NotifyPropertyChanged();
            }
        }
        public bool TaskbarOLED
        {
            get
            {
                return Tweak.ModernUI.OLEDTransparentTaskbar;
            }
            set
            {
                Tweak.ModernUI.OLEDTransparentTaskbar = value;
                NotifyPropertyChanged();
            }
        }
        public bool TaskbarTranslucency
        {
            get
            {
                return Tweak.ModernUI.TaskbarTranslucency;
            }
            set
            {
                Tweak.ModernUI.TaskbarTranslucency = value;
                NotifyPropertyChanged();
            }
        }
        #endregion

        #region Login
        /// <summary>
        /// The view name CtrlAltDel forwards to the facade member UseCtrlAltEntf.
        /// </summary>
        public bool CtrlAltDel
        {
            get
            {
                return Tweak.Logon.UseCtrlAltEntf;
            }
            set
            {
                Tweak.Logon.UseCtrlAltEntf = value;
                NotifyPropertyChanged();
            }
        }
        public bool TabletKeyboard
        {
            get
            {
                return Tweak.Logon.TabletKeyboard;
            }
            set
            {
                Tweak.Logon.TabletKeyboard = value;
                NotifyPropertyChanged();
            }
        }
        /// <summary>
        /// Same write-then-notify order; no extra input such as a user name or password is passed
        /// from this class.
        /// </summary>
        public bool AutoLogin
        {
            get
            {
                return Tweak.Logon.AutoLogin;
            }
            set
            {
                Tweak.Logon.AutoLogin = value;
                NotifyPropertyChanged();
            }
        }
        #endregion

        #region Application
        /// <summary>
        /// State is whatever ControlPanel.CheckItem reports for the fixed GUID, so the same string
        /// must be used in the get, add and remove paths for them to agree.
        /// </summary>
        public bool TUInCP
        {
            get
            {
                return TweakUtils.ControlPanel.CheckItem("{5CC8A9DD-C051-4E2C-9ACB-7A97779B8B07}");
            }
            // Unlike the toggles above, this setter raises no PropertyChanged, so bound views keep
            // the value they wrote without being told the outcome.
            set
            {
                if(value == true)
                {
                    // Registers the running executable both as the command and as the icon source.
                    // The ",0" suffix selects the first icon resource in that file.
                    TweakUtils.ControlPanel.AddItem(new TweakUtils.ControlPanel.ControlPanelItem("{5CC8A9DD-C051-4E2C-9ACB-7A97779B8B07}", "TweakUtils", "TweakUtils bietet Ihnen die Möglichkeit, Einstellungen am System zu verändern und Informationen auszulesen.", System.Windows.Forms.Application.ExecutablePath, System.Windows.Forms.Application.ExecutablePath + ",0", true));
                } else
                {
                    TweakUtils.ControlPanel.RemoveItem("{5CC8A9DD-C051-4E2C-9ACB-7A97779B8B07}");
                }
            }
        }
        /// <summary>
        /// Reads the per-user Run key directly. The value's presence alone means enabled; its text
        /// is converted but not compared to the executable path.
        /// </summary>
        public bool TUAutostart
        {
            get
            {
                // A missing key makes OpenSubKey return null, and a missing value makes GetValue
                // return null. Either case throws in the chained call, and the catch turns it into
                // false. Using on a null reference is legal in C# and simply skips Dispose.
                try
                {
                    using (RegistryKey run = Registry.CurrentUser.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Run"))
                        run.GetValue("TweakUtils").ToString();
                    return true;
                }
                catch
                {
                    return false;
                }
            }
            // There is no try block here, so registry errors such as a missing Run key propagate
            // to the caller. This setter also raises no PropertyChanged.
            set
            {
                if(value == true)
                {
                    // The second argument opens the key writable; without it SetValue would throw
                    // UnauthorizedAccessException. An existing TweakUtils value is overwritten
                    // with the current executable path.
                    using (RegistryKey run = Registry.CurrentUser.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Run", true))
                        run.SetValue("TweakUtils", System.Windows.Forms.Application.ExecutablePath, RegistryValueKind.String);
                } else
                {
                    // DeleteValue(name) throws ArgumentException when the value does not exist, so
                    // unchecking while no autostart entry is present raises an exception.
                    using (RegistryKey run = Registry.CurrentUser.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Run", true))
                        run.DeleteValue("TweakUtils");
                }
            }
        }
        #endregion
    }
}
