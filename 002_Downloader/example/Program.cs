using System;

namespace DownloadExample
{
    /// <summary>
    /// Downloads the URL given as the first argument with Downloader.FileDownloader to the file
    /// given as the second (default: the URL's file name in the current folder) and prints the progress.
    /// </summary>
    static class Program
    {
        static int Main(string[] args)
        {
            if (args.Length < 1)
            {
                Console.Error.WriteLine("Aufruf: DownloadExample.exe URL [Datei]");
                return 2;
            }
            var Download = new Downloader.FileDownloader();
            string Target = args.Length > 1 ? args[1] : Download.FileName(args[0]);
            Download.DownloadProgressChanged += (s, e) =>
                Console.WriteLine("{0,3} %  {1} von {2} KB  {3} KB/s  {4} Sekunden verbleibend",
                    e.Percentage, e[Downloader.SizeUnit.Kilobytes], e.TotalBytes(Downloader.SizeUnit.Kilobytes),
                    e.DownloadSpeed, e.RemainingTime(Downloader.TimeUnit.Seconds));
            Download.DownloadFinished += (s, e) =>
                Console.WriteLine("Fertig: {0} in {1} ms", Target, e.ElapsedTime);
            Download.DownloadFile(args[0], Target);
            return 0;
        }
    }
}
