namespace install
{
    using System;
    using System.Diagnostics;
    using System.IO;
    using System.Reflection;
    using System.Runtime.CompilerServices;

    using Ionic.Zip;

    // install.exe "<package>" "<ExePath>": unpacks the package into ExePath's folder and starts ExePath again.
    public static class Program
    {
        [STAThread]
        public static void Main(string[] args)
        {
            // UpdateManager writes the zip library next to this file as Ionic.Zip.dll.
            AppDomain.CurrentDomain.AssemblyResolve += (sender, e) =>
                new AssemblyName(e.Name).Name == "DotNetZip"
                    ? Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Ionic.Zip.dll"))
                    : null;

            Install(args[0], Path.GetDirectoryName(Path.GetFullPath(args[1])));
            File.Delete(args[0]);

            Process.Start(args[1]);
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        private static void Install(string package, string targetFolder)
        {
            using (ZipFile zip = ZipFile.Read(package))
            {
                zip.ExtractAll(targetFolder, ExtractExistingFileAction.OverwriteSilently);
            }
        }
    }
}
