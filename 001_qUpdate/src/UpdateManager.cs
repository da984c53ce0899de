/*
 * Checks a web folder for a newer version and shows the matching dialog. If install.exe is missing
 * from the roaming application data folder, the constructor first writes it and Ionic.Zip.dll
 * there from embedded resources. Start reads version.txt and compares it to AppVersion by exact
 * string equality. On a match it shows a no-update dialog; otherwise it measures update.zip and
 * gives the update dialog the size, change notes, package and signature URLs, key and exe path.
 */
namespace qUpdate
{
    using System;

    using System.Net;
    using System.IO;

    public class UpdateManager
    {
        // Constructor

        public UpdateManager()
        {
            if (!File.Exists(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "install.exe")))
            {
                File.WriteAllBytes(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData),
                    "install.exe"), qUpdate.Properties.Resources.install);
                File.WriteAllBytes(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData),
                    "Ionic.Zip.dll"), qUpdate.Properties.Resources.Ionic_Zip);
            }
        }

        // Properties

        public Uri InformationUrl { get; set; }

        public string PublicKey { get; set; }
        public string AppVersion { get; set; }

        public string ExePath { get; set; }

        // Methods

        public void Start()
        {
            WebClient wc = new WebClient();
            // URLs are built by plain concatenation, so InformationUrl must end with a slash for
            // the file names to resolve.
            string version = wc.DownloadString(InformationUrl.ToString() + "version.txt");

            if (AppVersion == version)
            {
                NoUpdateDialog noDialog = new NoUpdateDialog();
                noDialog.ExePath = ExePath;
                noDialog.Show();
            }
            else
            {
                HttpWebRequest wr = (HttpWebRequest)WebRequest.Create(InformationUrl.ToString() + "update.zip");
                HttpWebResponse resp = (HttpWebResponse)wr.GetResponse();

                // Truncated sizes: 3,500,000 bytes gives 3417 KB, which is over 1024, so it
                // becomes 3 MB.
                int size = (int)(resp.ContentLength / 1024);
                resp.Close();
                string sizename = " KB";

                if (size > 1024)
                {
                    size /= 1024;
                    sizename = " MB";
                }

                UpdateDialog uD = new UpdateDialog();
                uD.NewVersion = version;
                uD.PackSize = size + sizename;

                try
                {
                    // If the change notes fail to download, the error is ignored and Changes stays
                    // unset.
                    uD.Changes = new WebClient().DownloadString(InformationUrl.ToString() + "changes.txt");
                }
                catch { }

                uD.PackageUrl = new Uri(InformationUrl.ToString() + "update.zip");
                uD.SignatureUrl = new Uri(InformationUrl.ToString() + "signature.sgn");
                uD.PublicKey = PublicKey;
                uD.ExePath = ExePath;
                uD.Show();
            }
        }
    }
}
