/*
 * Shows the offered version, size and change text, which the caller sets before the form loads,
 * and lets the user install or skip. Install downloads the package and its signature and checks
 * them against PublicKey through RSAHelper. It then saves the package in the application data
 * folder and runs install.exe from there with the package path and ExePath. A failed check keeps
 * the dialog open with Install disabled. Closing starts ExePath unless the installer was launched,
 * since the installer restarts it.
 */
namespace qUpdate
{
    using System;
    using System.Diagnostics;
    using System.IO;
    using System.Net;
    using System.Windows.Forms;

    public partial class UpdateDialog : Form
    {
        /// <summary>
        /// Set just before Close when an install is launched, and read by FormClosed.
        /// </summary>
        private bool installing;

        // Constructor

        public UpdateDialog()
        {
            InitializeComponent();
        }

        // Properties

        public string NewVersion { get; set; }
        public string PackSize { get; set; }
        public string Changes { get; set; }

        public Uri PackageUrl { get; set; }
        public Uri SignatureUrl { get; set; }

        public string PublicKey { get; set; }

        public string ExePath { get; set; }

        // Methods

        private void UpdateDialog_Load(object sender, EventArgs e)
        {
            // Load runs when the form is first shown, so properties set later are not displayed.
            versionLabel.Text = "Neue Version: " + NewVersion;
            sizeLabel.Text = "Größe des Updates: " + PackSize;
            changesTextBox.Text = Changes;
        }

        private void installButton_Click(object sender, EventArgs e)
        {
            string appData = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData);

            WebClient wc = new WebClient();
            byte[] package = wc.DownloadData(PackageUrl);
            byte[] signature = wc.DownloadData(SignatureUrl);

            RSAHelper.ImportKey(PublicKey);
            if (!RSAHelper.VerifyPackage(package, signature))
            {
                statusLabel.Text = "Die Signatur des Updates ist ungültig. Das Update wird nicht installiert.";
                installButton.Enabled = false;
                return;
            }

            string packagePath = Path.Combine(appData, "update.zip");
            File.WriteAllBytes(packagePath, package);

            // Must be set before Close, which raises FormClosed at once.
            installing = true;
            // Quotes keep paths that contain spaces as single arguments; the package comes first
            // and ExePath second.
            Process.Start(Path.Combine(appData, "install.exe"), "\"" + packagePath + "\" \"" + ExePath + "\"");
            Close();
        }

        private void skipButton_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void UpdateDialog_FormClosed(object sender, FormClosedEventArgs e)
        {
            // The installer starts ExePath once it has unpacked the update.
            if (!installing)
                Process.Start(ExePath);
        }
    }
}
