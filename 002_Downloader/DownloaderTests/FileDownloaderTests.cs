/*
 * Runs FileDownloader against a throwaway local HTTP server and checks the unit conversions of
 * DownloadProgressChangedEventArgs with fixed numbers. LocalServer answers any path with one body
 * or one status code. The tests check the written file and the number and values of the events
 * raised. They also check that one FileDownloader can download again after finishing or
 * cancelling, and that an HTTP error throws before any target file exists.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using Xunit;

namespace DownloaderTests
{
    using Downloader;

    /// <summary>
    /// An HTTP server on 127.0.0.1 that answers every request with Body (or with Status and no body).
    /// </summary>
    sealed class LocalServer : IDisposable
    {
        readonly HttpListener Listener = new HttpListener();
        public readonly string Url;

        public LocalServer(byte[] Body, int Status = 200)
        {
            // Port 0 makes the OS pick a free port, which is read back and released for the
            // HttpListener.
            var Probe = new TcpListener(IPAddress.Loopback, 0);
            Probe.Start();
            int Port = ((IPEndPoint)Probe.LocalEndpoint).Port;
            Probe.Stop();
            // The "%20" lets the tests check that FileName decodes the last URL segment to "setup
            // 1.zip".
            Url = "http://127.0.0.1:" + Port + "/files/setup%201.zip";
            // The prefix is the port's root, so every path on it, Url's included, reaches this
            // listener.
            Listener.Prefixes.Add("http://127.0.0.1:" + Port + "/");
            Listener.Start();
            new Thread(() =>
            {
                try
                {
                    while (true)
                    {
                        var Context = Listener.GetContext();
                        // Any status other than 200 is sent without a body, so Body may then be
                        // null.
                        Context.Response.StatusCode = Status;
                        if (Status == 200)
                        {
                            Context.Response.ContentLength64 = Body.Length;
                            Context.Response.OutputStream.Write(Body, 0, Body.Length);
                        }
                        // After Dispose, GetContext throws and the empty catch ends the thread.
                        Context.Response.Close();
                    }
                }
                catch (Exception) { }
            }) { IsBackground = true }.Start();
        }

        public void Dispose() { Listener.Close(); }
    }

    public class FileDownloaderTests
    {
        static byte[] Body(int Length)
        {
            var Bytes = new byte[Length];
            // The fixed seed 7 gives the same bytes for the same Length, so separate calls produce
            // equal bodies.
            new Random(7).NextBytes(Bytes);
            return Bytes;
        }

        [Fact]
        public void DownloadFileWritesTheFileAndReportsProgressAndFinish()
        {
            var Data = Body(50000);
            string Target = Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".zip");
            using (var Server = new LocalServer(Data))
            {
                var Download = new FileDownloader();
                var Progress = new List<DownloadProgressChangedEventArgs>();
                int Finished = 0;
                Download.DownloadProgressChanged += (s, e) => Progress.Add(e);
                Download.DownloadFinished += (s, e) => Finished++;

                Assert.Equal("setup 1.zip", Download.FileName(Server.Url));
                Assert.True(Download.DownloadFile(Server.Url, Target));
                Assert.Equal(Data, File.ReadAllBytes(Target));
                // One DownloadFinished for each successful call.
                Assert.Equal(1, Finished);
                Assert.Equal(100, Progress[Progress.Count - 1].Percentage);
                Assert.Equal(50000, Progress[Progress.Count - 1][SizeUnit.Bytes]);
                // 50000 / 1024 = 48.83, rounded to 49.
                Assert.Equal(49, Progress[Progress.Count - 1].TotalBytes(SizeUnit.Kilobytes));
                // At 100 % nothing is left, so 0 seconds remain.
                Assert.Equal(0, Progress[Progress.Count - 1].RemainingTime(TimeUnit.Seconds));

                // The same object downloads again from zero.
                Progress.Clear();
                // With no arguments, DownloadFile reuses the URL and target of the previous call
                // and counts again from zero bytes.
                Assert.True(Download.DownloadFile());
                Assert.Equal(100, Progress[Progress.Count - 1].Percentage);
                Assert.Equal(50000, Progress[Progress.Count - 1][SizeUnit.Bytes]);
                Assert.Equal(2, Finished);
            }
            File.Delete(Target);
        }

        [Fact]
        public void CancelAndErrorsEndTheDownloadWithoutFinished()
        {
            string Target = Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".zip");
            using (var Server = new LocalServer(Body(50000)))
            {
                var Download = new FileDownloader(new Uri(Server.Url), Target);
                int Aborted = 0, Finished = 0, Reports = 0;
                // Cancels from inside the first progress report.
                FileDownloader.DownloadProgressChangedEventHandler Cancel = (s, e) => { Reports++; Download.CancelDownload(); };
                Download.DownloadProgressChanged += Cancel;
                Download.DownloadAborted += (s, e) => Aborted++;
                Download.DownloadFinished += (s, e) => Finished++;
                // A cancelled download returns false.
                Assert.False(Download.DownloadFile());
                // Raised once, by the loop; the first chunk was written.
                Assert.Equal(1, Aborted);
                Assert.Equal(0, Finished);
                // There was only one report, so no progress is raised after the cancel.
                Assert.Equal(1, Reports);
                Assert.True(new FileInfo(Target).Length > 0);
                // The next call downloads the whole file.
                Download.DownloadProgressChanged -= Cancel;
                Assert.True(Download.DownloadFile());
                // Exactly 50000 bytes, so the partial data from the cancelled run is not left in
                // front of the new data.
                Assert.Equal(50000, new FileInfo(Target).Length);
                Assert.Equal(1, Finished);
            }
            File.Delete(Target);
            using (var Server = new LocalServer(null, 404))
            {
                // A 404 throws WebException out of DownloadFile and leaves no target file.
                Assert.Throws<WebException>(() => new FileDownloader().DownloadFile(Server.Url, Target));
                Assert.False(File.Exists(Target));
            }
        }

        [Fact]
        public void UnitsConvertSizesSpeedAndRemainingTime()
        {
            // 1536 KiB of 1 GiB after 2 s: 768 KB/s.
            var e = new DownloadProgressChangedEventArgs(0, 1536 * 1024, 1024 * 1024 * 1024, 2000);
            // The asserts treat the arguments as 1536 KiB received of 1 GiB after 2000 ms: 1572864
            // / 1024 = 1536 KiB, / 1048576 = 1.5 MiB, / 1073741824 ≈ 0.0015 GiB, rounded to 0.
            Assert.Equal(1572864, e[SizeUnit.Bytes]);
            Assert.Equal(1536, e[SizeUnit.Kilobytes]);
            Assert.Equal(2, e[SizeUnit.Megabytes]);   // 1.5 rounds to even
            Assert.Equal(0, e[SizeUnit.Gigabytes]);
            Assert.Equal(1048576, e.TotalBytes(SizeUnit.Kilobytes));
            Assert.Equal(1, e.TotalBytes(SizeUnit.Gigabytes));
            // 1572864 B / 2 s = 786432 B/s, which is 768 KiB/s.
            Assert.Equal(768, e.DownloadSpeed);
            // (1073741824 - 1572864) / 786432 B/s = 1363.33 s
            Assert.Equal(1363, e.RemainingTime(TimeUnit.Seconds));
            // 1363.33 s / 60 = 22.72 min, rounded to 23; / 3600 = 0.38 h, rounded to 0.
            Assert.Equal(23, e.RemainingTime(TimeUnit.Minutes));
            Assert.Equal(0, e.RemainingTime(TimeUnit.Hours));
            Assert.Equal(0, e.RemainingTime(TimeUnit.Days));
            // Unknown length (-1) or no time yet: no remaining time and no speed.
            Assert.Equal(0, new DownloadProgressChangedEventArgs(0, 4096, -1, 1000).RemainingTime(TimeUnit.Seconds));
            // A total of -1 means the length is unknown, and zero elapsed ms gives a speed of 0
            // instead of a division by zero.
            Assert.Equal(0, new DownloadProgressChangedEventArgs(0, 4096, 8192, 0).DownloadSpeed);
        }
    }
}
