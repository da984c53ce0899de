/*
 * Lists uploads and starts each one on its own thread. The Add button opens frm_addupld with this
 * form; on OK, Initialize reads Url and Path, asks for credentials, builds an Upload and appends
 * it to uploads while appending a matching ActionListItem to actionList1, so one index names both.
 * The upload thread raises progress, finish and abort events, and each handler finds its row by
 * searching uploads for that Upload, updates the item and repaints on the UI thread. Closing the
 * window shows the home form again.
 */
using System;
using System.Collections.Generic;
using System.Net;
using System.Windows.Forms;
using System.IO;
using System.Threading;

using TweakAPI;
using TweakAPI.Extras;

using Microsoft.Win32;

namespace TweakUtils
{
    public partial class frm_upload : Form
    {
        /// <summary>
        /// OR'd into the window class style in CreateParams, so the base style bits are kept;
        /// pictureBox5 is the control that closes the window.
        /// </summary>
        private const int CP_NOCLOSE_BUTTON = 512;

        /// <summary>
        /// Index x here matches actionList1.Items[x] because Initialize appends to both together
        /// and nothing removes entries.
        /// </summary>
        private List<Upload> uploads;
        private Upload upld;
        /// <summary>
        /// Shown again whenever this window closes, however it closes.
        /// </summary>
        private frm_home hoForm;

        public frm_upload(frm_home hForm)
        {
            this.InitializeComponent();
            this.hoForm = hForm;
        }

        protected override CreateParams CreateParams
        {
            get
            {
                CreateParams cp = base.CreateParams;
                cp.ClassStyle = cp.ClassStyle | CP_NOCLOSE_BUTTON;
                return cp;
            }
        }

        private void frm_upload_Load(object sender, EventArgs e)
        {
            header.BackColor = Properties.Settings.Default.DialogColor;
            footer.BackColor = Properties.Settings.Default.DialogColor;

            // Created on Load, so it exists before the Add button can run Initialize.
            uploads = new List<Upload>();
        }

        /// <summary>
        /// Must parse as a URI when Initialize runs, since it goes straight into new Uri.
        /// </summary>
        public string Url { get; set; }

        public string Path { get; set; }

        private void modernButton1_Click(object sender, EventArgs e)
        {
            frm_addupld af = new frm_addupld(this);
            // Only an OK result starts an upload; any other result leaves both lists unchanged.
            if (af.ShowDialog() == DialogResult.OK)
            {
                Initialize();
            }
        }

        private void Initialize()
        {
            NetworkCredential nc = new NetworkCredential();
            // nc is passed by ref, and whatever the dialog leaves in it is handed to the Upload.
            CredentialDialog.show("Server credentials", "Please type in your server credentials for the upload.", ref nc, null);
            upld = new Upload(new Uri(Url), Path, nc);
            uploads.Add(upld);

            ActionListItem it = new ActionListItem();
            // Shows only the file name, so a source of C:\data\a.zip shows as "a.zip".
            it.HeaderText = System.IO.Path.GetFileName(upld.SourceFile);
            it.Path = upld.Url.Host;
            it.Progress = 0;
            it.ProgressInfo = "";
            it.Progressbar = true;
            it.Completed = false;
            it.StartTime = DateTime.Now.ToLocalTime().ToShortTimeString();
            actionList1.Items.Add(it);

            // Handlers are attached before the thread starts so no early event is missed. The
            // progress event names no sender, so its handler is handed this upload.
            Upload upload = upld;
            // The lambda captures the local upload, not the upld field, which a later Add would
            // overwrite.
            upld.UploadProgressChanged += new Upload.UploadProgressChangedEventHandler(e => upld_UploadProgressChanged(upload, e));
            upld.UploadFinished += new EventHandler(upld_UploadFinished);
            upld.UploadAborted += new EventHandler(upld_UploadAborted);
            // Each upload gets its own thread.
            Thread t = new Thread(new ThreadStart(upld.Start));
            t.Start();
        }

        /// <summary>
        /// upld is the upload that raised the event; the field of that name holds only the newest.
        /// </summary>
        private void upld_UploadProgressChanged(Upload upld, UploadProgressChangedEventArgs e)
        {
            // If the upload is not found, i stays 0 and the first row is updated.
            int i = 0;
            for (int x = 0; x <= uploads.Count - 1; x++)
            {
                if (uploads[x] == upld)
                {
                    i = x;
                }
            }

            ActionListItem it = (ActionListItem)actionList1.Items[i];
            it.Progress = upld.Percentage;

            // For 1536 bytes: 1536 > 1024 gives 1536/1024 = 1.5, which is not > 1024, so "1.5
            // KiB". This uses >, so exactly 1024 reads "1024 B", while TotalBytes below uses >=
            // and reads "1 KiB".
            string BU = Math.Round(upld.BytesUploaded, 1) + " B";
            if (upld.BytesUploaded > 1024)
            {
                BU = Math.Round(upld.BytesUploaded / 1024, 1) + " KiB";
            }
            if ((upld.BytesUploaded / 1024) > 1024)
            {
                BU = Math.Round(upld.BytesUploaded / 1024 / 1024, 1) + " MiB";
            }
            if ((upld.BytesUploaded / 1024 / 1024) > 1024)
            {
                BU = Math.Round(upld.BytesUploaded / 1024 / 1024 / 1024, 1) + " GiB";
            }

            string TB = Math.Round(upld.TotalBytes, 1) + " B";
            if (upld.TotalBytes >= 1024)
            {
                TB = Math.Round(upld.TotalBytes / 1024, 1) + " KiB";
            }
            if ((upld.TotalBytes / 1024) >= 1024)
            {
                TB = Math.Round(upld.TotalBytes / 1024 / 1024, 1) + " MiB";
            }
            if ((upld.TotalBytes / 1024 / 1024) >= 1024)
            {
                TB = Math.Round(upld.TotalBytes / 1024 / 1024 / 1024, 1) + " GiB";
            }

            // For 5400 s: >= 60 gives "90 minutes", then 90 >= 60 gives 5400/3600 = "1.5 hours",
            // and 1.5 < 24 keeps hours.
            string RT = Math.Round(upld.RemainingTime, 0) + " seconds";
            if (upld.RemainingTime >= 60)
            {
                RT = Math.Round(upld.RemainingTime / 60, 0) + " minutes";
            }
            if ((upld.RemainingTime / 60) >= 60)
            {
                RT = Math.Round(upld.RemainingTime / 3600, 1) + " hours";
            }
            if ((upld.RemainingTime / 3600) >= 24)
            {
                RT = Math.Round(upld.RemainingTime / 86400, 1) + " days";
            }

            // The speed is not rounded, so it is printed exactly as each division yields.
            string US = upld.UploadSpeed + " B/s";
            if (upld.UploadSpeed >= 1024)
            {
                US = (upld.UploadSpeed / 1024) + " KiB/s";
            }
            if ((upld.UploadSpeed / 1024) >= 1024)
            {
                US = (upld.UploadSpeed / 1024 / 1024) + " MiB/s";
            }
            if ((upld.UploadSpeed / 1024 / 1024) >= 1024)
            {
                US = (upld.UploadSpeed / 1024 / 1024 / 1024) + " GiB/s";
            }

            // Produces, for example, "2 minutes remaining - 1.5 KiB of 3 MiB (512 B/s)".
            it.ProgressInfo = RT + " remaining - " + BU + " of " + TB + " (" + US + ")";

            // Repainting is marshaled to the UI thread because this handler can run on the upload
            // thread; only this item's rectangle is redrawn. Once the window is closed the upload
            // runs on and Invoke throws (ObjectDisposedException is an InvalidOperationException);
            // there is no list left to repaint then.
            try
            {
                this.Invoke((MethodInvoker)(() =>
                {
                    actionList1.Invalidate(actionList1.GetItemRectangle(i));
                    return;
                }));
            }
            catch (InvalidOperationException) { }
            i = 0;
        }

        private void upld_UploadFinished(object sender, EventArgs e)
        {
            int i = 0;
            for (int x = 0; x <= uploads.Count - 1; x++)
            {
                if (uploads[x] == sender)
                {
                    i = x;
                }
            }

            // The row is found the same way as in upld_UploadProgressChanged, falling back to row
            // 0.
            ActionListItem it = (ActionListItem)actionList1.Items[i];
            it.Completed = true;
            it.EndTime = DateTime.Now.ToLocalTime().ToShortTimeString();
            // Raised on the upload thread: repainted as in upld_UploadProgressChanged.
            try
            {
                // The whole list is invalidated, not just this row.
                this.Invoke((MethodInvoker)(() => actionList1.Invalidate()));
            }
            catch (InvalidOperationException) { }
        }

        private void upld_UploadAborted(object sender, EventArgs e)
        {
            int i = 0;
            for (int x = 0; x <= uploads.Count - 1; x++)
            {
                if (uploads[x] == sender)
                {
                    i = x;
                }
            }

            ActionListItem it = (ActionListItem)actionList1.Items[i];
            // The start time is replaced by "Aborted", so that row no longer shows when the upload
            // began; Completed is set just as for a finished upload.
            it.StartTime = "Aborted";
            it.EndTime = DateTime.Now.ToLocalTime().ToShortTimeString();
            it.Completed = true;
            try
            {
                this.Invoke((MethodInvoker)(() => actionList1.Invalidate()));
            }
            catch (InvalidOperationException) { }
        }

        private void pictureBox5_Click(object sender, EventArgs e)
        {
            // Raises FormClosing, which shows hoForm again.
            Close();
        }

        private void frm_upload_FormClosing(object sender, FormClosingEventArgs e)
        {
            hoForm.Show();
        }
    }
}
