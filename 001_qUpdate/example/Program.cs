namespace qUpdateExample
{
    using System;
    using System.IO;
    using System.Reflection;
    using System.Security.Cryptography;
    using System.Windows.Forms;

    using qUpdate;

    // A host program of qUpdate, started three ways (run.sh uses all three):
    //   qUpdateExample.exe --sign <folder>    as its publisher: signs <folder>/update.zip into <folder>/signature.sgn
    //                                         with a key pair made now and writes the public key beside the program
    //   qUpdateExample.exe <InformationUrl>   checks for an update of the program in its folder and installs it
    //   qUpdateExample.exe                    the program itself, as ExePath starts it: notes its start in start.log
    public static class Program
    {
        [STAThread]
        public static void Main(string[] args)
        {
            string folder = AppDomain.CurrentDomain.BaseDirectory;

            if (args.Length == 0)
            {
                File.AppendAllText(Path.Combine(folder, "start.log"), "Programm gestartet, Version " +
                    File.ReadAllText(Path.Combine(folder, "version.txt")) + Environment.NewLine);
            }
            else if (args[0] == "--sign")
            {
                byte[] package = File.ReadAllBytes(Path.Combine(args[1], "update.zip"));
                File.WriteAllBytes(Path.Combine(args[1], "signature.sgn"),
                    RSAHelper.rsaProvider.SignData(package, new SHA256CryptoServiceProvider()));
                File.WriteAllText(Path.Combine(folder, "publickey.xml"), RSAHelper.rsaProvider.ToXmlString(false));
            }
            else
            {
                UpdateManager manager = new UpdateManager();
                manager.InformationUrl = new Uri(args[0]);
                manager.PublicKey = File.ReadAllText(Path.Combine(folder, "publickey.xml"));
                manager.AppVersion = File.ReadAllText(Path.Combine(folder, "version.txt"));
                manager.ExePath = Assembly.GetEntryAssembly().Location;
                manager.Start();

                // Start shows the dialog; the host ends when it is closed.
                Application.Run(Application.OpenForms[0]);
            }
        }
    }
}
