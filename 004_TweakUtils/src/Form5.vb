' Lets the user pick where to save the file at the URL in TextBox1, then downloads it on a
' background thread and shows progress on the form and on the Windows taskbar button. The click
' handler fills a SaveFileDialog from the name that Download.FileName gives for the URL and starts
' DownloadThread, which passes the chosen path to DownloadFile. Progress events update the labels
' and progress bar through BeginInvoke, in the units held in SizeUnit and TimeUnit. The menu
' handlers only set those two fields, so a new unit shows from the next progress event on.
Imports System.IO
Imports System.Threading
Imports Microsoft.WindowsAPICodePack.Taskbar

Namespace TweakUtils
Public Class Form5

    Private WithEvents Download As New Downloader.FileDownloader
    ''' <summary>
    ''' Download_Download takes an Object, so this thread gets its URL as the argument of Start.
    ''' </summary>
    Private DownloadThread As New Thread(AddressOf Download_Download)

    Private sfd As New SaveFileDialog
    ''' <summary>
    ''' These defaults (kilobytes, minutes) hold until a menu item picks another unit.
    ''' </summary>
    Private SizeUnit As Downloader.SizeUnit = Downloader.SizeUnit.Kilobytes
    Private TimeUnit As Downloader.TimeUnit = Downloader.TimeUnit.Minutes
    Private Taskbar As TaskbarManager = TaskbarManager.Instance

    Private Sub MetroButton1_Click(sender As System.Object, e As System.EventArgs) Handles MetroButton1.Click
        ' The suggested name drops the extension, because the filter below supplies it.
        sfd.FileName() = Path.GetFileNameWithoutExtension(Download.FileName(TextBox1.Text))
        ' The filter allows only the URL's own extension; for a name ending in ".exe" it reads
        ' "EXE-File(*.exe)|*.exe".
        sfd.Filter = Path.GetExtension(Download.FileName(TextBox1.Text)).Replace(".", "").ToUpper + "-File(*" + Path.GetExtension(Download.FileName(TextBox1.Text)) + ")|*" + Path.GetExtension(Download.FileName(TextBox1.Text))
        If sfd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' While a download runs, another click is ignored even if a path was chosen.
            If DownloadThread.IsAlive Then Return
            ' A .NET Thread can be started only once, so a thread that has already run is replaced
            ' by a fresh one before Start.
            If DownloadThread.ThreadState <> System.Threading.ThreadState.Unstarted Then DownloadThread = New Thread(AddressOf Download_Download)
            DownloadThread.Start(TextBox1.Text)
        End If
    End Sub

    Private Sub Download_DownloadProgressChanged(sender As Object, e As Downloader.DownloadProgressChangedEventArgs) Handles Download.DownloadProgressChanged
        ' SizeUnit is read anew on each event, and the matching branch formats both amounts in
        ' that unit.
        If SizeUnit = Downloader.SizeUnit.Bytes Then
            BeginInvoke(New MethodInvoker(Sub() Label2.Text = e.BytesReceived(Downloader.SizeUnit.Bytes) & " B von " & e.TotalBytes(Downloader.SizeUnit.Bytes) & " B"))
        ElseIf SizeUnit = Downloader.SizeUnit.Kilobytes Then
            BeginInvoke(New MethodInvoker(Sub() Label2.Text = e.BytesReceived(Downloader.SizeUnit.Kilobytes) & " KB von " & e.TotalBytes(Downloader.SizeUnit.Kilobytes) & " KB"))
        ElseIf SizeUnit = Downloader.SizeUnit.Megabytes Then
            BeginInvoke(New MethodInvoker(Sub() Label2.Text = e.BytesReceived(Downloader.SizeUnit.Megabytes) & " MB von " & e.TotalBytes(Downloader.SizeUnit.Megabytes) & " MB"))
        ElseIf SizeUnit = Downloader.SizeUnit.Gigabytes Then
            BeginInvoke(New MethodInvoker(Sub() Label2.Text = e.BytesReceived(Downloader.SizeUnit.Gigabytes) & " GB von " & e.TotalBytes(Downloader.SizeUnit.Gigabytes) & " GB"))
        End If
        BeginInvoke(New MethodInvoker(Sub() MetroProgress1.Value = CLng(e.Percentage)))
        ' The taskbar value uses a maximum of 100, so Percentage maps onto it directly.
        Taskbar.SetProgressState(TaskbarProgressBarState.Normal)
        Taskbar.SetProgressValue(CInt(e.Percentage), 100)
        BeginInvoke(New MethodInvoker(Sub() Label3.Text = e.Percentage & " %"))
        ' The speed is always labelled KB/s, whatever unit the size menu selects.
        BeginInvoke(New MethodInvoker(Sub() Label4.Text = e.DownloadSpeed & " KB/s"))
        ' Like the size display, the remaining time follows whichever of the four time units is
        ' current.
        If TimeUnit = Downloader.TimeUnit.Seconds Then
            BeginInvoke(New MethodInvoker(Sub() Label5.Text = e.RemainingTime(Downloader.TimeUnit.Seconds) & " Sekunden verbleibend"))
        ElseIf TimeUnit = Downloader.TimeUnit.Minutes Then
            BeginInvoke(New MethodInvoker(Sub() Label5.Text = e.RemainingTime(Downloader.TimeUnit.Minutes) & " Minuten verbleibend"))
        ElseIf TimeUnit = Downloader.TimeUnit.Hours Then
            BeginInvoke(New MethodInvoker(Sub() Label5.Text = e.RemainingTime(Downloader.TimeUnit.Hours) & " Stunden verbleibend"))
        ElseIf TimeUnit = Downloader.TimeUnit.Days Then
            BeginInvoke(New MethodInvoker(Sub() Label5.Text = e.RemainingTime(Downloader.TimeUnit.Days) & " Tage verbleibend"))
        End If
    End Sub

    ''' <summary>
    ''' Runs on DownloadThread. The URL is read from TextBox1 on the form's thread and handed over
    ''' when the thread starts; the target path is read then too.
    ''' </summary>
    Private Sub Download_Download(URL As Object)
        Try
            ' sfd.FileName is read here on the worker thread, once, when the download begins.
            Download.DownloadFile(CStr(URL), sfd.FileName)
        Catch ex As InvalidOperationException
            ' The window was closed during the download: BeginInvoke finds no window, and the
            ' download ends here.
        End Try
    End Sub

#Region "EreignisMethodenVonMirBearbeitet"
    ''' <summary>
    ''' This handler and the seven after it only set SizeUnit or TimeUnit; the progress handler
    ''' reads them.
    ''' </summary>
    Private Sub BytesToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles BytesToolStripMenuItem.Click
        SizeUnit = Downloader.SizeUnit.Bytes
    End Sub

    Private Sub KilobytesToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles KilobytesToolStripMenuItem.Click
        SizeUnit = Downloader.SizeUnit.Kilobytes
    End Sub

    Private Sub MegabytesToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles MegabytesToolStripMenuItem.Click
        SizeUnit = Downloader.SizeUnit.Megabytes
    End Sub

    Private Sub GigabytesToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles GigabytesToolStripMenuItem.Click
        SizeUnit = Downloader.SizeUnit.Gigabytes
    End Sub

    Private Sub SekundenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles SekundenToolStripMenuItem.Click
        TimeUnit = Downloader.TimeUnit.Seconds
    End Sub

    Private Sub MinutenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles MinutenToolStripMenuItem.Click
        TimeUnit = Downloader.TimeUnit.Minutes
    End Sub

    Private Sub StundenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles StundenToolStripMenuItem.Click
        TimeUnit = Downloader.TimeUnit.Hours
    End Sub

    Private Sub TageToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles TageToolStripMenuItem.Click
        TimeUnit = Downloader.TimeUnit.Days
    End Sub
#End Region

End Class
End Namespace
