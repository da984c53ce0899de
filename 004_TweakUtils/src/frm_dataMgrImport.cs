/*
 * Lets the user pick a TweakUtils settings archive and applies the settings it holds. The browse
 * button fills the path box from a file dialog limited to .tus files, and the Next button hands
 * that text to readSettings. readSettings unpacks the archive as a zip into the TweakUtils folder
 * under the local application data directory. It then reads general.txt, winsurface.txt,
 * windows8.txt (only when the OS name contains "8"), logon_screen.txt and devices.txt from that
 * folder in that order, assigning each recognised key=value line to a property of the Tweak
 * classes. After the last file it reports success and restarts the application.
 */
using System;
using System.Windows.Forms;
using TweakAPI;
using System.IO;
using Ionic.Zip;
using System.Linq;

namespace TweakUtils
{
    public partial class frm_dataMgrImport : Form
    {
        #region Constructors
        /// <summary>
        /// Window class style bit that the CreateParams override below ORs in, so the form is
        /// created with its close button disabled, as the name says.
        /// </summary>
        private const int CP_DISABLE_CLOSE_BUTTON = 0x200;
        /// <summary>
        /// Home form handed in by the caller; the constructor stores it here.
        /// </summary>
        private TweakUtils.frm_home hoForm;

        /// <summary>
        /// InitializeComponent must run first: it creates the controls and attaches button1_Click
        /// and button2_Click to the browse and Next buttons.
        /// </summary>
        public frm_dataMgrImport(frm_home hForm)
		{
			InitializeComponent();
			this.hoForm = hForm;
		}
        /// <summary>
        /// Read by Windows Forms when the window handle is created, so the extra class style takes
        /// effect from creation of the window.
        /// </summary>
        protected override CreateParams CreateParams
        {
            get
            {
                CreateParams myCp = base.CreateParams;
                // OR keeps every class style the base form already sets and only adds the
                // close-button bit.
                myCp.ClassStyle = myCp.ClassStyle | CP_DISABLE_CLOSE_BUTTON;
                return myCp;
            }
        }
        #endregion

        #region Button behaviors
        /// <summary>
        /// Browse handler: the chosen file name is copied into the path box, which is where
        /// button2_Click reads it from.
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            OpenFileDialog openFileDialog1 = new OpenFileDialog();

            // Filter string is display text, a pipe, then the pattern, so only files ending in
            // .tus are listed by default.
            openFileDialog1.Filter = "TweakUtils settings file (*.tus)|*.tus";

            // Only an OK result changes the box; cancelling the dialog leaves any earlier or
            // hand-typed path in place.
            if (openFileDialog1.ShowDialog() == DialogResult.OK)
            {
                textBox1.Text = openFileDialog1.FileName;
            }
        }
        /// <summary>
        /// The box text is passed on unchecked, so a path typed by hand is used exactly as entered,
        /// including an empty one.
        /// </summary>
        private void button2_Click(object sender, EventArgs e)
        {
            readSettings(textBox1.Text);
        }
        #endregion

        /// <summary>
        /// Unpacks the archive at path, then applies the settings files in a fixed order. Nothing
        /// here catches exceptions, so a failure in any file stops the import at that line: values
        /// assigned before it stay assigned, later ones are not, and the success message and
        /// restart are not reached.
        /// </summary>
        private void readSettings(string path)
        {
            // Extraction target and the folder all settings files are later read from:
            // LocalApplicationData joined with "TweakUtils".
            string appData = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "TweakUtils");
            // Directory.CreateDirectory does nothing when the folder already exists, so repeated
            // imports reuse it. Files from an earlier import that this archive lacks are not
            // removed and can still be read below.
            Directory.CreateDirectory(appData);
            // The folder is made absolute and given a trailing separator so the prefix test in the
            // loop compares whole folder names. With base "C:\Data\TweakUtils\", a target
            // "C:\Data\TweakUtilsX\a.txt" fails the test; without the trailing separator it would
            // pass.
            string basePath = Path.GetFullPath(appData);
            if (!basePath.EndsWith(Path.DirectorySeparatorChar.ToString()))
            {
                basePath += Path.DirectorySeparatorChar;
            }
            // The using block disposes the archive once every entry has been handled, before any
            // settings file is opened.
            using (ZipFile zip = Ionic.Zip.ZipFile.Read(path))
            {
                foreach (ZipEntry e in zip)
                {
                    // The entry name is resolved against the base folder and any ".." parts are
                    // collapsed. For example, "..\x.txt" becomes "C:\Data\x.txt" for base
                    // "C:\Data\TweakUtils\". Path.Combine returns a rooted second argument
                    // unchanged, so absolute entry names are resolved as given.
                    string target = Path.GetFullPath(Path.Combine(basePath, e.FileName));
                    // Case-insensitive prefix test matching Windows paths. Entries that resolve
                    // outside the base folder are skipped without any message.
                    if (!target.StartsWith(basePath, StringComparison.OrdinalIgnoreCase))
                    {
                        continue;
                    }
                    // Extracted relative to appData with any existing file overwritten, so a
                    // re-import replaces what an earlier import left.
                    e.Extract(appData, ExtractExistingFileAction.OverwriteSilently);
                }
            }
            // general.txt must be present in the folder after extraction. Each line is tested
            // against the keys in order and only the first branch whose key occurs anywhere in the
            // line runs. Lines matching no key are ignored, and a later line with the same key
            // overrides an earlier one.
            string[] lines = File.ReadAllLines(Path.Combine(appData, "general.txt"));
            foreach (string line in lines)
            {
                if (line.Contains("GodMode"))
                {
                    // The value is the text between the first and second '='. For "GodMode=True",
                    // Split gives ["GodMode", "True"] and Convert.ToBoolean yields true. It
                    // accepts "True" or "False" in any letter case; any other value throws.
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.GodMode = value;
                }
                else if (line.Contains("DeleteConfirmation"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.DeleteConfirmation = value;
                }
                else if (line.Contains("AutoReboot"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.AutoReboot = value;
                }
                else if (line.Contains("WinX"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.WinX = value;
                }
                else if (line.Contains("TaskManager"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.TaskManager = value;
                }
                else if (line.Contains("WebSearchPrompt"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.WebSearchPrompt = value;
                }
                else if (line.Contains("AUHijacking"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.AUHijacking = value;
                }
                else if (line.Contains("CrashReboot"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.CrashReboot = value;
                }
                else if (line.Contains("AccShutdown"))
                {
                    // The AccShutdown key carries an integer, not a flag, and is stored as
                    // WaitToKillServiceTimeout; "AccShutdown=5000" assigns 5000.
                    int value = Convert.ToInt32(line.Split('=')[1]);
                    Tweak.General.WaitToKillServiceTimeout = value;
                }
                else if (line.Contains("ErrorReporting"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.ErrorReporting = value;
                }
                else if (line.Contains("FileSharing"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.FileSharing = value;
                }
                else if (line.Contains("KernelPaging"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.KernelPaging = value;
                }
                else if (line.Contains("ClearPageFile"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.ClearPageFile = value;
                }
                else if (line.Contains("BootDefrag"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.BootDefragmentation = value;
                }
                else if (line.Contains("LimitBandwidth"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.BandwidthLimit = value;
                }
                else if (line.Contains("VerboseLogging"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.VerboseLogging = value;
                }
                else if (line.Contains("MobilityCentre"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.MobilityCentre = value;
                }
                else if (line.Contains("CrashOnCtrlScroll"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.CrashOnCtrlScroll = value;
                }
                else if (line.Contains("SeperateExplorerProcess"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.General.SeperateExplorerProcess = value;
                }
            }
            // winsurface.txt holds both Surface and ContextMenu values. The same
            // first-matching-key rule applies, so branch order matters wherever one key is
            // contained in another.
            lines = File.ReadAllLines(Path.Combine(appData, "winsurface.txt"));
            foreach (string line in lines)
            {
                if(line.Contains("PaintDesktopVersion"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.Surface.PaintDesktopVersion = value;
                }
                else if (line.Contains("DisplayTrayItems"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.Surface.DisplayTrayItems = value;
                }
                else if(line.Contains("AnimateWindows"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.Surface.AnimateWindow = value;
                }
                else if (line.Contains("AeroShake"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.Surface.AeroShake = value;
                }
                else if (line.Contains("AeroSnap"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.Surface.AeroSnap = value;
                }
                else if (line.Contains("AeroPeek"))
                {
                    // The AeroPeek key holds an integer stored as AeroPeekDelayTime; a non-numeric
                    // value makes Convert.ToInt32 throw.
                    int value = Convert.ToInt32(line.Split('=')[1]);
                    Tweak.Surface.AeroPeekDelayTime = value;
                }
                else if (line.Contains("NotificationBalloons"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.Surface.NotificationBalloons = value;
                }
                else if (line.Contains("LibrariesIconOnDesktop"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.Surface.LibrariesDesktopIcon = value;
                }
                else if (line.Contains("RecycleBinOnComputer"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.Surface.RecycleBinOnComputer = value;
                }
                else if (line.Contains("DesktopPreview"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.Surface.DesktopPreview = value;
                }
                else if (line.Contains("OpenCommandHere"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.ContextMenu.OpenCommandPromptHere = value;
                }
                else if (line.Contains("CopyTo") && !line.Contains("CopyToClipboard"))
                {
                    // A "CopyToClipboard=..." line also contains "CopyTo". The extra test on the
                    // condition above sends it past this branch to the CopyToClipboard branch
                    // further down instead of setting CopyTo.
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.ContextMenu.CopyTo = value;
                }
                else if (line.Contains("MoveTo"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.ContextMenu.MoveTo = value;
                }
                else if (line.Contains("SendTo"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.ContextMenu.SendTo = value;
                }
                else if (line.Contains("CopyToClipboard"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.ContextMenu.CopyToClipboard = value;
                }
                else if (line.Contains("MapNetworkDrive"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.ContextMenu.MapNetworkDrive = value;
                }
                else if (line.Contains("Defragment"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.ContextMenu.Defragment = value;
                }
                else if (line.Contains("ControlPanel"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.ContextMenu.ControlPanel = value;
                }
                else if (line.Contains("Encryption"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.ContextMenu.Encryption = value;
                }
                else if (line.Contains("TakeOwnership"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.ContextMenu.TakeOwnership = value;
                }
            }
            // Plain substring test on the OS name. When it fails, windows8.txt is neither read nor
            // required to exist.
            if(Info.OS.Name.Contains("8") == true)
            {
                // Keys from the Windows 8 chain and the 8.1 chain below are both read from this
                // same file.
                lines = File.ReadAllLines(Path.Combine(appData, "windows8.txt"));
                foreach (string line in lines)
                {
                    if (line.Contains("LockScreen"))
                    {
                        bool value = Convert.ToBoolean(line.Split('=')[1]);
                        Tweak.Windows8.EnableLockScreen = value;
                    }
                    else if (line.Contains("Charmbars"))
                    {
                        bool value = Convert.ToBoolean(line.Split('=')[1]);
                        Tweak.Windows8.EnableCharmbar = value;
                    }
                    else if (line.Contains("HotCorners"))
                    {
                        bool value = Convert.ToBoolean(line.Split('=')[1]);
                        Tweak.Windows8.EnableHotCorners = value;
                    }
                    else if (line.Contains("UninstallFromStart"))
                    {
                        bool value = Convert.ToBoolean(line.Split('=')[1]);
                        Tweak.Windows8.EnableUninstallFromStart = value;
                    }
                    else if (line.Contains("ChangeStartBackground"))
                    {
                        bool value = Convert.ToBoolean(line.Split('=')[1]);
                        Tweak.Windows8.EnableChangingStartBackground = value;
                    }
                    else if (line.Contains("AnimateStartscreen"))
                    {
                        bool value = Convert.ToBoolean(line.Split('=')[1]);
                        Tweak.Windows8.StartScreenAnimation = value;
                    }
                    else if (line.Contains("Snap"))
                    {
                        bool value = Convert.ToBoolean(line.Split('=')[1]);
                        Tweak.Windows8.AllowSnap = value;
                    }
                    else if (line.Contains("WindowsStore"))
                    {
                        bool value = Convert.ToBoolean(line.Split('=')[1]);
                        Tweak.Windows8.WindowsStore = value;
                    }
                    else if (line.Contains("SmartScreen"))
                    {
                        // The integer is cast straight to the SmartScreen enum. A C# enum cast
                        // does not check that the number names a defined member, so any integer in
                        // the file is accepted.
                        int value = Convert.ToInt32(line.Split('=')[1]);
                        Tweak.Windows8.SmartScreen = (TweakAPI.Helper.SmartScreen)value;
                    }
                    else if (line.Contains("MaxRowCount"))
                    {
                        int value = Convert.ToInt32(line.Split('=')[1]);
                        Tweak.Windows8.MaxRowCount = value;
                    }
                    // A separate if rather than else-if: when the name contains "8.1", every line
                    // is tested against the 8.1 keys as well, whether or not it already matched a
                    // Windows 8 key.
                    if (Info.OS.Name.Contains("8.1") == true)
                    {
                        if (line.Contains("BootToDesktop"))
                        {
                            bool value = Convert.ToBoolean(line.Split('=')[1]);
                            Tweak.Windows8_1.BootToDesktop = value;
                        }
                        else if (line.Contains("ShowAllApps"))
                        {
                            bool value = Convert.ToBoolean(line.Split('=')[1]);
                            Tweak.Windows8_1.AllAppsOnStart = value;
                        }
                        else if (line.Contains("DesktopBackgroundOnStart"))
                        {
                            bool value = Convert.ToBoolean(line.Split('=')[1]);
                            Tweak.Windows8_1.DesktopBackgroundOnStart = value;
                        }
                        else if (line.Contains("CheckboxesForSelect"))
                        {
                            bool value = Convert.ToBoolean(line.Split('=')[1]);
                            Tweak.Windows8_1.UseCheckboxesToSelectItems = value;
                        }
                        else if (line.Contains("WindowsAppsBackup"))
                        {
                            bool value = Convert.ToBoolean(line.Split('=')[1]);
                            Tweak.Windows8_1.WindowsAppsBackup = value;
                        }
                        else if (line.Contains("LibrariesOnComputer"))
                        {
                            bool value = Convert.ToBoolean(line.Split('=')[1]);
                            Tweak.Windows8_1.LibrariesOnComputer = value;
                        }
                        else if (line.Contains("DesktopAppsFirst"))
                        {
                            bool value = Convert.ToBoolean(line.Split('=')[1]);
                            Tweak.Windows8_1.DesktopAppsFirst = value;
                        }
                    }
                }
            }
            // logon_screen.txt is read on every system, after the optional Windows 8 file, with
            // the same first-match rule.
            lines = File.ReadAllLines(Path.Combine(appData, "logon_screen.txt"));
            foreach(string line in lines)
            {
                if(line.Contains("AutoLogin"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.Logon.AutoLogin = value;
                }
                else if(line.Contains("Message"))
                {
                    // Only the text between the first '=' and the first '$' becomes the title, so
                    // a title cannot contain '$'; the message is all that follows that '$'.
                    string strTitle = line.Split(new char[] { '=' }, 2)[1].Split('$')[0];
                    // Splitting on '=' with a count of 2 keeps any later '=' in the text, and the
                    // count of 2 on '$' lets the message itself contain '$'. "Message=Hi$A=1$B"
                    // gives title "Hi" and message "A=1$B". A line with no '$' has no second part
                    // and throws here.
                    string strMessage = line.Split(new char[] { '=' }, 2)[1].Split(new char[] { '$' }, 2)[1];
                    Tweak.Logon.Message = new TweakAPI.Helper.LogonMessage() { Title = strTitle, Message = strMessage };
                }
                else if(line.Contains("ShadeStyle"))
                {
                    // Like SmartScreen, the number is cast to the Style enum without checking that
                    // it names a defined member.
                    int value = Convert.ToInt32(line.Split('=')[1]);
                    Tweak.Logon.ShadeStyle = (TweakAPI.Helper.Style)value;
                }
                else if (line.Contains("TabletKeyboard"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.Logon.TabletKeyboard = value;
                }
                else if (line.Contains("CtrlAltEntf"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.Logon.UseCtrlAltEntf = value;
                }
            }
            // devices.txt is the last file read. Only its two keys are applied, and every other
            // line is ignored.
            lines = File.ReadAllLines(Path.Combine(appData, "devices.txt"));
            foreach(string line in lines)
            {
                if(line.Contains("LowDiskSpaceCheck"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.Devices.LowDiskSpaceCheck = value;
                }
                else if(line.Contains("DriveLetterFirst"))
                {
                    bool value = Convert.ToBoolean(line.Split('=')[1]);
                    Tweak.Devices.DriveLetterFirst = value;
                }
            }
            // The box is modal, so the restart happens only after the user dismisses it, and only
            // once every settings file above was read without an exception.
            MessageBox.Show("Your settings were imported successfully. TweakUtils will be restarted to prove all settings were loaded correctly.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            // Application.Restart closes this instance and starts a new one. The values assigned
            // above are already set through the Tweak properties when it runs.
            Application.Restart();
        }
    }
}
