/*
 * Runs UpdateManager as the host program does, against update files that a local HttpListener
 * serves from memory, and drives the dialog it opens through that dialog's buttons. The
 * constructor builds a temporary folder tree, the signed package and the server. Each test calls
 * Start with an app version, clicks, and then checks the dialog's controls or the files that the
 * started script or the installer leave in the app folder. Serve reads the dictionary at each
 * request, so a test that changes a served file must do it before that file is fetched.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Security.Cryptography;
using System.Text;
using System.Threading;
using System.Windows.Forms;
using qUpdate;
using Xunit;

// The host's path: UpdateManager against an update folder served on 127.0.0.1, the dialogs driven through their buttons.
public class qUpdateTests : IDisposable
{
    /// <summary>
    /// Unique per instance, so no two tests share files.
    /// </summary>
    private readonly string dir = Path.Combine(Path.GetTempPath(), "qUpdateTests-" + Guid.NewGuid().ToString("N"));
    /// <summary>
    /// Bodies are keyed by the request path without its leading slash, so "/update.zip" looks up
    /// "update.zip".
    /// </summary>
    private readonly Dictionary<string, byte[]> files = new Dictionary<string, byte[]>();
    private readonly HttpListener server = new HttpListener();
    /// <summary>
    /// Signs the package; its public half becomes UpdateManager's PublicKey, so only signatures
    /// made with this key verify.
    /// </summary>
    private readonly RSACryptoServiceProvider key = new RSACryptoServiceProvider(1024);
    private readonly byte[] package;
    private readonly string exePath, url;

    public qUpdateTests()
    {
        // The application data folder (where UpdateManager writes install.exe) and the program's folder with ExePath,
        // a script that notes its start.
        Directory.CreateDirectory(Path.Combine(dir, "appdata"));
        // On Unix, .NET takes SpecialFolder.ApplicationData from XDG_CONFIG_HOME, so UpdateDialog
        // writes update.zip and runs install.exe under dir/appdata.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(dir, "appdata"));
        Directory.CreateDirectory(Path.Combine(dir, "app"));
        exePath = Path.Combine(dir, "app", "start.sh");
        File.WriteAllText(exePath, "#!/bin/sh\necho gestartet > \"$(dirname \"$0\")/started.txt\"\n");
        // Without the execute bit, Process.Start could not run the script.
        Process.Start("chmod", "+x " + exePath).WaitForExit();

        using (MemoryStream zip = new MemoryStream())
        {
            // Disposing the archive writes the zip's central directory, so ToArray must run after
            // the inner using ends.
            using (ZipArchive archive = new ZipArchive(zip, ZipArchiveMode.Create))
            using (Stream entry = archive.CreateEntry("neu.txt", CompressionLevel.NoCompression).Open())
                entry.Write(Encoding.ASCII.GetBytes(new string('x', 5000)), 0, 5000);
            package = zip.ToArray();
        }
        files["version.txt"] = Encoding.UTF8.GetBytes("2.0");
        files["changes.txt"] = Encoding.UTF8.GetBytes("Neu: Signaturprüfung");
        files["update.zip"] = package;
        // A valid signature over the exact package bytes; the refusal test replaces it.
        files["signature.sgn"] = key.SignData(package, new SHA256CryptoServiceProvider());

        // Port 0 lets the OS pick a free port, which is read back and released for the
        // HttpListener.
        TcpListener free = new TcpListener(IPAddress.Loopback, 0);
        free.Start();
        url = "http://127.0.0.1:" + ((IPEndPoint)free.LocalEndpoint).Port + "/";
        free.Stop();
        server.Prefixes.Add(url);
        server.Start();
        // A background thread, so a blocked GetContext does not keep the test process alive.
        new Thread(Serve) { IsBackground = true }.Start();
    }

    private void Serve()
    {
        try
        {
            while (true)
            {
                HttpListenerContext context = server.GetContext();
                // An unknown path gets a 404 with no body.
                if (files.TryGetValue(context.Request.Url.AbsolutePath.TrimStart('/'), out byte[] body))
                {
                    context.Response.ContentLength64 = body.Length;
                    context.Response.OutputStream.Write(body, 0, body.Length);
                }
                else
                    context.Response.StatusCode = 404;
                context.Response.Close();
            }
        }
        catch (Exception) { } // the listener was stopped
    }

    public void Dispose()
    {
        // Copied to a list first, because disposing a form removes it from OpenForms while it is
        // being enumerated.
        foreach (Form form in Application.OpenForms.Cast<Form>().ToList())
            form.Dispose();
        // Closing makes the blocked GetContext throw, which ends Serve.
        server.Close();
        Directory.Delete(dir, true);
    }

    /// <summary>
    /// Same setup as the example host. Start opens one dialog, and Single throws if no form of type
    /// T is open or more than one is.
    /// </summary>
    private T Start<T>(string appVersion) where T : Form
    {
        UpdateManager manager = new UpdateManager();
        manager.InformationUrl = new Uri(url);
        manager.PublicKey = key.ToXmlString(false);
        manager.AppVersion = appVersion;
        manager.ExePath = exePath;
        manager.Start();
        return Application.OpenForms.OfType<T>().Single();
    }

    /// <summary>
    /// Depth-first: each control is followed by its descendants, so nested buttons and labels are
    /// found too.
    /// </summary>
    private static IEnumerable<Control> All(Control parent) =>
        parent.Controls.Cast<Control>().SelectMany(c => new[] { c }.Concat(All(c)));

    private static void Click(Form form, string text) =>
        All(form).OfType<Button>().Single(b => b.Text == text).PerformClick();

    private bool WaitFor(string file)
    {
        // Polls up to 200 times at 100 ms, about 20 s, because ExePath runs in its own process.
        for (int i = 0; i < 200 && !File.Exists(Path.Combine(dir, "app", file)); i++)
            Thread.Sleep(100);
        return File.Exists(Path.Combine(dir, "app", file));
    }

    [Fact]
    public void SameVersionOpensNoUpdateDialogThatStartsExePathWhenClosed()
    {
        // "2.0" matches the served version.txt, so NoUpdateDialog opens; closing it starts the
        // script, which writes started.txt.
        Click(Start<NoUpdateDialog>("2.0"), "OK");
        Assert.True(WaitFor("started.txt"));
    }

    [Fact]
    public void OtherVersionOpensUpdateDialogWithVersionSizeAndChanges()
    {
        string shown = string.Join("\n", All(Start<UpdateDialog>("1.0")).Select(c => c.Text));
        Assert.Contains("Neue Version: 2.0", shown);
        // Integer division: the expected size is the whole number of KiB, with the fraction
        // dropped.
        Assert.Contains(package.Length / 1024 + " KB", shown);
        Assert.Contains("Neu: Signaturprüfung", shown);
    }

    [Fact]
    public void InstallRefusesAPackageWhoseSignatureFails()
    {
        // A valid signature, but of other bytes, so the check of the package fails.
        files["signature.sgn"] = key.SignData(new byte[] { 1, 2, 3 }, new SHA256CryptoServiceProvider());
        UpdateDialog dialog = Start<UpdateDialog>("1.0");
        Click(dialog, "Installieren");
        Assert.Contains(All(dialog), c => c.Text.Contains("Signatur des Updates ist ungültig"));
        // The dialog returns before writing update.zip and stays open with its message.
        Assert.False(File.Exists(Path.Combine(dir, "appdata", "update.zip")));
        Assert.False(dialog.IsDisposed);
    }

    [Fact]
    public void InstallUnpacksTheSignedPackageIntoExePathsFolderAndStartsExePath()
    {
        // Install verifies the package and writes it, then runs install.exe, which unpacks neu.txt
        // into the app folder and starts the script.
        Click(Start<UpdateDialog>("1.0"), "Installieren");
        Assert.True(WaitFor("started.txt"));
        Assert.Equal(new string('x', 5000), File.ReadAllText(Path.Combine(dir, "app", "neu.txt")));
    }
}
