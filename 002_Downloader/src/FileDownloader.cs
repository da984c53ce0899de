/*
 * Copies the body of a web response into a local file, one chunk at a time, on the caller's
 * thread, and reports on the copy through events and counters. DownloadFile resets the shared
 * counters and raises BeforeDownload. It then opens the response and loops until the stream ends
 * or the flag set by CancelDownload is seen. After each chunk it raises DownloadProgressChanged
 * with a DownloadProgressChangedEventArgs snapshot, and at the end it raises DownloadFinished or
 * DownloadAborted. The Percentage, BytesReceived and TotalBytes members read the same fields, so
 * they can be polled during or after a run. The address and the target path must be set, by a
 * constructor or by DownloadFile(url, path), before the parameterless DownloadFile runs.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Net;

namespace Downloader
{
    /// <summary>
    /// One instance handles one download at a time, because the counters, the buffer and the cancel
    /// flag are instance fields that every DownloadFile call overwrites.
    /// </summary>
    public sealed class FileDownloader
    {
        /// <summary>
        /// Kept after GetResponse, so it holds the request of the latest run.
        /// </summary>
        HttpWebRequest Request;
        Stopwatch StopWatch = new Stopwatch();
        Uri URI = default(Uri);
        string LocalFile = "";
        int _BytesReceived = 0;
        int _Percentage = 0;
        int _TotalBytes = 0;
        int _ElapsedTime = 0;
        int _BytesRead = 0;
        bool UserCanceled = false;
        /// <summary>
        /// The shared read buffer; each Read fills at most 4097 bytes of it, and only the first
        /// _BytesRead bytes are written out.
        /// </summary>
        byte[] Buffer = new byte[4097];


        /// <summary>
        /// Holds the combined handlers that the add and remove accessors below build with
        /// Delegate.Combine and Delegate.Remove; it is null while no handler is attached, which is
        /// why every raise checks for null first.
        /// </summary>
        private DownloadProgressChangedEventHandler DownloadProgressChangedEvent;

        public event DownloadProgressChangedEventHandler DownloadProgressChanged
        {
            add
            {
                DownloadProgressChangedEvent = (DownloadProgressChangedEventHandler)System.Delegate.Combine(DownloadProgressChangedEvent, value);
            }
            remove
            {
                DownloadProgressChangedEvent = (DownloadProgressChangedEventHandler)System.Delegate.Remove(DownloadProgressChangedEvent, value);
            }
        }

        /// <summary>
        /// Progress handlers run synchronously inside the read loop, so a slow handler slows the
        /// download.
        /// </summary>
        public delegate void DownloadProgressChangedEventHandler(object sender, DownloadProgressChangedEventArgs e);

        private DownloadFinishedEventHandler DownloadFinishedEvent;

        public event DownloadFinishedEventHandler DownloadFinished
        {
            add
            {
                DownloadFinishedEvent = (DownloadFinishedEventHandler)System.Delegate.Combine(DownloadFinishedEvent, value);
            }
            remove
            {
                DownloadFinishedEvent = (DownloadFinishedEventHandler)System.Delegate.Remove(DownloadFinishedEvent, value);
            }
        }

        public delegate void DownloadFinishedEventHandler(object sender, DownloadFinishedEventArgs e);

        private DownloadAbortedEventHandler DownloadAbortedEvent;

        public event DownloadAbortedEventHandler DownloadAborted
        {
            add
            {
                DownloadAbortedEvent = (DownloadAbortedEventHandler)System.Delegate.Combine(DownloadAbortedEvent, value);
            }
            remove
            {
                DownloadAbortedEvent = (DownloadAbortedEventHandler)System.Delegate.Remove(DownloadAbortedEvent, value);
            }
        }

        public delegate void DownloadAbortedEventHandler(object sender, System.EventArgs e);

        private BeforeDownloadEventHandler BeforeDownloadEvent;

        public event BeforeDownloadEventHandler BeforeDownload
        {
            add
            {
                BeforeDownloadEvent = (BeforeDownloadEventHandler)System.Delegate.Combine(BeforeDownloadEvent, value);
            }
            remove
            {
                BeforeDownloadEvent = (BeforeDownloadEventHandler)System.Delegate.Remove(BeforeDownloadEvent, value);
            }
        }

        public delegate void BeforeDownloadEventHandler(object sender, System.EventArgs e);

        /// <summary>
        /// Stores the address and the path only; nothing is requested until DownloadFile is called.
        /// </summary>
        public FileDownloader(Uri URL, string File)
        {
            URI = URL;
            LocalFile = File;
        }

        /// <summary>
        /// For callers that name the address and the target with each DownloadFile(url, path) call.
        /// </summary>
        public FileDownloader()
        {
        }

        /// <summary>
        /// Downloads url to path on the caller's thread.
        /// </summary>
        public bool DownloadFile(string url, string path)
        {
            // The Uri constructor throws on text that is not a valid URI, before any event is
            // raised.
            URI = new Uri(url);
            LocalFile = path;
            return DownloadFile();
        }

        /// <summary>
        /// The file name at the end of the URL's path, unescaped ("http://host/a/setup%201.zip?x=1"
        /// gives "setup 1.zip"); "" when the path ends with a slash. Text that is no absolute URL is
        /// taken as a path.
        /// </summary>
        public string FileName(string url)
        {
            Uri Address;
            // LocalPath is the unescaped path part without query or fragment, so Path.GetFileName
            // sees only "/a/setup 1.zip".
            return Path.GetFileName(Uri.TryCreate(url, UriKind.Absolute, out Address) ? Address.LocalPath : url);
        }

        /// <summary>
        /// Returns true after the whole body is written and false when cancelled. Any exception
        /// from the request, a read, the file open or checked arithmetic goes to the caller, and
        /// neither DownloadFinished nor DownloadAborted is raised. With the parameterless
        /// constructor and no address set, URI is null and WebRequest.Create throws.
        /// </summary>
        public bool DownloadFile()
        {
            FileStream LocalFileStream = default(FileStream);
            BinaryReader ResponseReader = default(BinaryReader);
            Stream ResponseStream = default(Stream);
            HttpWebResponse Response = default(HttpWebResponse);

            // Each call is a new download: the counters, the stopwatch and the cancel flag start
            // again from zero, so one object can be reused.
            _BytesReceived = 0;
            _Percentage = 0;
            _TotalBytes = 0;
            UserCanceled = false;
            // Reset also zeroes the elapsed time, so progress timings count from this run's Start
            // below.
            StopWatch.Reset();

            // Raised before the request is made, so a handler can still call CancelDownload, but
            // the reset above has already run, and the flag is only checked once the body starts
            // streaming.
            if (BeforeDownloadEvent != null)
            {
                BeforeDownloadEvent(this, new System.EventArgs());
            }

            Request = (HttpWebRequest)WebRequest.Create(URI);

            // Blocks until the status line and headers arrive; the GetResponse call throws a
            // WebException for error statuses.
            Response = (HttpWebResponse)Request.GetResponse();


            // The stacked using statements dispose the file, reader, stream and response in
            // reverse order on every exit, including the early return on cancel; FileMode.Create
            // truncates or creates the file, so a cancelled run leaves the bytes written so far.
            using (Response)


            using (ResponseStream = Response.GetResponseStream())


            using (ResponseReader = new BinaryReader(ResponseStream))

            using (LocalFileStream = new FileStream(LocalFile, FileMode.Create, FileAccess.Write))
            {

                // Timing starts after the connection and file are open, so it measures the
                // transfer only.
                StopWatch.Start();

                while (true)
                {
                    // The flag is checked once per chunk, so after CancelDownload at most one more
                    // chunk is read and written.
                    if (UserCanceled)
                    {
                        if (DownloadAbortedEvent != null)
                        {
                            DownloadAbortedEvent(this, new System.EventArgs());
                        }
                        // Aborted runs skip StopWatch.Stop and DownloadFinished.
                        return false;
                    }

                    // Read returns fewer than 4097 bytes when less is available, and 0 only at the
                    // end of the stream.
                    _BytesRead = ResponseReader.Read(Buffer, 0, 4097);
                    // checked makes a body longer than int.MaxValue bytes throw OverflowException
                    // instead of wrapping.
                    _BytesReceived = checked(_BytesReceived + _BytesRead);

                    if (_BytesRead == 0)
                    {
                        break;
                    }
                    else
                    {
                        LocalFileStream.Write(Buffer, 0, _BytesRead);
                        // ContentLength is -1 when the server sends no length; Percentage then
                        // stays 0 for the whole run.
                        if (Response.ContentLength > 0)
                        {
                            // Example: 3000 of 12000 bytes gives 3000 / 12000.0 * 100 = 25.
                            _Percentage = checked((int)Math.Round(_BytesReceived / (double)Response.ContentLength * 100));
                        }
                        // Without a length header this stores -1, which TotalBytes reports and
                        // RemainingTime treats as unknown.
                        _TotalBytes = checked((int)Response.ContentLength);
                        if (DownloadProgressChangedEvent != null)
                        {
                            DownloadProgressChangedEvent(this, new DownloadProgressChangedEventArgs(_Percentage, _BytesReceived, _TotalBytes, StopWatch.ElapsedMilliseconds));
                        }
                    }
                }
            }

            StopWatch.Stop();
            // Elapsed time is truncated to int milliseconds, about 24.8 days at most before
            // checked throws.
            _ElapsedTime = checked((int)StopWatch.ElapsedMilliseconds);

            if (DownloadFinishedEvent != null)
            {
                DownloadFinishedEvent(this, new DownloadFinishedEventArgs(_ElapsedTime));
            }

            return true;
        }

        /// <summary>
        /// Meant to be called from another thread or from a progress handler while DownloadFile
        /// runs; a call made before DownloadFile starts is lost, because DownloadFile clears the
        /// flag. It always returns true.
        /// </summary>
        public bool CancelDownload()
        {
            // The loop in DownloadFile raises DownloadAborted when it sees the flag.
            UserCanceled = true;
            return true;
        }

        [System.ComponentModel.Description("Gibt den aktuellen Fortschritt des Vorgangs in Prozent zurück.")]
        public int Percentage
        {
            get
            {
                return _Percentage;
            }
        }

        /// <summary>
        /// IndexerName makes this indexer appear as BytesReceived in metadata instead of Item.
        /// Results are rounded to whole units with Math.Round, which rounds halves to even: 1536
        /// bytes gives 2 KB, 2560 bytes gives 2 KB.
        /// </summary>
        [Description("Gibt die Anzahl der bereits heruntergeladenen Bytes zurück."), System.Runtime.CompilerServices.IndexerName("BytesReceived")]
        public int this[SizeUnit SizeUnit]
        {
            get
            {
                if (SizeUnit == SizeUnit.Bytes)
                {
                    return _BytesReceived;
                }
                else if (SizeUnit == SizeUnit.Kilobytes)
                {
                    return (int)Math.Round(_BytesReceived / (double)1024);
                }
                else if (SizeUnit == SizeUnit.Megabytes)
                {
                    return (int)Math.Round(_BytesReceived / (double)1024 / 1024);
                }
                else if (SizeUnit == SizeUnit.Gigabytes)
                {
                    return (int)Math.Round(_BytesReceived / (double)1024 / 1024 / 1024);
                }
                // Reached only for a SizeUnit value outside the four named members, such as a cast
                // integer.
                return default(int);
            }
        }

        /// <summary>
        /// The same rounding as the indexer; in bytes this is -1 while the server gave no length.
        /// </summary>
        [Description("Gibt die Gesamthöhe des Downloadvorgangs zurück.")]
        public int TotalBytes(SizeUnit SizeUnit)
        {
            if (SizeUnit == SizeUnit.Bytes)
            {
                return _TotalBytes;
            }
            else if (SizeUnit == SizeUnit.Kilobytes)
            {
                return (int)Math.Round(_TotalBytes / (double)1024);
            }
            else if (SizeUnit == SizeUnit.Megabytes)
            {
                return (int)Math.Round(_TotalBytes / (double)1024 / 1024);
            }
            else if (SizeUnit == SizeUnit.Gigabytes)
            {
                return (int)Math.Round(_TotalBytes / (double)1024 / 1024 / 1024);
            }
            return default(int);
        }
    }

    /// <summary>
    /// A per-chunk snapshot of the downloader's counters together with the elapsed time, from which
    /// speed and remaining time are computed on demand.
    /// </summary>
    public class DownloadProgressChangedEventArgs : System.EventArgs
    {
        int _Percentage = 0;
        int _BytesReceived = 0;
        int _TotalBytes = 0;
        long _ElapsedMilliseconds = 0;

        /// <summary>
        /// This constructor leaves the elapsed time at 0, so DownloadSpeed and RemainingTime of
        /// such an instance are 0.
        /// </summary>
        public DownloadProgressChangedEventArgs(int Percentage, int BytesReceived, int TotalBytes)
        {
            _Percentage = Percentage;
            _BytesReceived = BytesReceived;
            _TotalBytes = TotalBytes;
        }

        /// <summary>
        /// ElapsedMilliseconds is the transfer time so far, from which the speed and the remaining
        /// time are worked out.
        /// </summary>
        public DownloadProgressChangedEventArgs(int Percentage, int BytesReceived, int TotalBytes, long ElapsedMilliseconds) : this(Percentage, BytesReceived, TotalBytes)
        {
            _ElapsedMilliseconds = ElapsedMilliseconds;
        }

        [Description("Der Fortschritt des Downloadvorgangs in Prozenz.")] public int Percentage
        {
            get
            {
                return _Percentage;
            }
        }

        /// <summary>
        /// The conversions and rounding work as in the downloader's indexer.
        /// </summary>
        [System.ComponentModel.Description("Die Anzahl der empfangenen Bytes."), System.Runtime.CompilerServices.IndexerName("BytesReceived")]
        public int this[SizeUnit SizeUnit]
        {
            get
            {
                if (SizeUnit == SizeUnit.Bytes)
                {
                    return _BytesReceived;
                }
                else if (SizeUnit == SizeUnit.Kilobytes)
                {
                    return (int)Math.Round(_BytesReceived / (double)1024);
                }
                else if (SizeUnit == SizeUnit.Megabytes)
                {
                    return (int)Math.Round(_BytesReceived / (double)1024 / 1024);
                }
                else if (SizeUnit == SizeUnit.Gigabytes)
                {
                    return (int)Math.Round(_BytesReceived / (double)1024 / 1024 / 1024);
                }
                return default(int);
            }
        }

        [System.ComponentModel.Description("Die Gesamthöhe des Downloadvorgangs.")]
        public int TotalBytes(SizeUnit SizeUnit)
        {
            if (SizeUnit == SizeUnit.Bytes)
            {
                return _TotalBytes;
            }
            else if (SizeUnit == SizeUnit.Kilobytes)
            {
                return (int)Math.Round(_TotalBytes / (double)1024);
            }
            else if (SizeUnit == SizeUnit.Megabytes)
            {
                return (int)Math.Round(_TotalBytes / (double)1024 / 1024);
            }
            else if (SizeUnit == SizeUnit.Gigabytes)
            {
                return (int)Math.Round(_TotalBytes / (double)1024 / 1024 / 1024);
            }
            return default(int);
        }

        /// <summary>
        /// Bytes per second so far; 0 before any time has passed.
        /// </summary>
        double BytesPerSecond
        {
            get
            {
                // Example: 4000 bytes after 2000 ms gives 4000 / 2.0 = 2000 bytes per second.
                return _ElapsedMilliseconds > 0 ? _BytesReceived / (_ElapsedMilliseconds / 1000.0) : 0;
            }
        }

        [Description("Die Downloadgeschwindigkeit in KB/s.")]
        public int DownloadSpeed
        {
            get
            {
                // Example: 4000 bytes per second gives 4000 / 1024 = 3.9, rounded to 4 KB/s.
                return (int)Math.Round(BytesPerSecond / 1024);
            }
        }

        /// <summary>
        /// The bytes still to come at the speed so far, rounded to whole units. It is 0 while the
        /// speed or the total length is not known yet.
        /// </summary>
        [Description("Die verbleibende Zeit des Downloadvorgangs.")]
        public int RemainingTime(TimeUnit TimeUnit)
        {
            // A total of -1, for a missing length header, or a first chunk at 0 ms lands here.
            if (BytesPerSecond <= 0 || _TotalBytes <= 0)
            {
                return 0;
            }
            // Example: 10000 total, 4000 received at 2000 bytes per second gives 6000 / 2000 = 3
            // seconds, which rounds to 0 minutes.
            double Seconds = (_TotalBytes - _BytesReceived) / BytesPerSecond;
            if (TimeUnit == TimeUnit.Seconds)
            {
                return (int)Math.Round(Seconds);
            }
            else if (TimeUnit == TimeUnit.Minutes)
            {
                return (int)Math.Round(Seconds / 60);
            }
            else if (TimeUnit == TimeUnit.Hours)
            {
                return (int)Math.Round(Seconds / 60 / 60);
            }
            else if (TimeUnit == TimeUnit.Days)
            {
                return (int)Math.Round(Seconds / 60 / 60 / 24);
            }
            return default(int);
        }
    }

    /// <summary>
    /// Carries the transfer time in whole milliseconds, from the stopwatch's start after the file
    /// was opened to its stop after the last read.
    /// </summary>
    public class DownloadFinishedEventArgs : System.EventArgs
    {
        int _ElapsedTime = 0;

        public DownloadFinishedEventArgs(int ElapsedTime)
        {
            _ElapsedTime = ElapsedTime;
        }

        public int ElapsedTime
        {
            get
            {
                return _ElapsedTime;
            }
        }
    }

    /// <summary>
    /// Units for byte counts use powers of 1024; a value outside these members makes the
    /// conversions return 0.
    /// </summary>
    public enum SizeUnit
    {
        Bytes,
        Kilobytes,
        Megabytes,
        Gigabytes
    }

    /// <summary>
    /// A value outside these members makes RemainingTime return 0.
    /// </summary>
    public enum TimeUnit
    {
        Seconds,
        Minutes,
        Hours,
        Days
    }
}
