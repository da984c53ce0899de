' Uploads one local file to an FTP server on a background thread and shows its progress in the
' window and on the taskbar button. A click on the start button asks for credentials, then starts
' the thread with the server address and the file path. The thread calls the upload, whose
' progress events update the bar and labels. The size and time units picked in the menus are
' shared fields read at each progress event, so a change shows on the next update without touching
' the transfer.
Imports Windows.Net
Imports System.Threading
Imports Microsoft.WindowsAPICodePack.Taskbar
Namespace TweakUtils
Public Class Form6
    Private WithEvents Upload As New Windows.Net.Upload
    ''' <summary>
    ''' The started method takes one Object argument, so Start must pass the address pair. The
    ''' thread is replaced once it has stopped, because a finished Thread cannot be started again.
    ''' </summary>
    Private UploadThread As New Thread(AddressOf Upload_Upload)
    ''' <summary>
    ''' These display units affect the labels only; Kilobytes and Minutes apply until a menu item is
    ''' picked.
    ''' </summary>
    Dim SizeUnit As Downloader.SizeUnit = Downloader.SizeUnit.Kilobytes
    Dim TimeUnit As Downloader.TimeUnit = Downloader.TimeUnit.Minutes
    Dim CredDiag As New CredentialDialog()
    ''' <summary>
    ''' The credential dialog fills this on the form's thread before the worker starts, and the
    ''' worker then reads it.
    ''' </summary>
    Dim Creds As New System.Net.NetworkCredential
    Dim ofd As New OpenFileDialog()
    Dim Taskbar As TaskbarManager = Microsoft.WindowsAPICodePack.Taskbar.TaskbarManager.Instance

    Private Sub MetroButton1_Click(sender As Object, e As EventArgs) Handles MetroButton1.Click
        ' Only one upload runs at a time: a click during an upload starts nothing.
        If UploadThread.IsAlive Then Return
        CredDiag.ShowCredentialDialog("Benutzerdaten angeben", "Geben Sie ihre Benutzerdaten für ihren FTP-Server sein.", Creds, Nothing)
        ' The first click finds the thread Unstarted and uses it as is; later clicks find it
        ' Stopped and need a fresh Thread.
        If (UploadThread.ThreadState And ThreadState.Stopped) = ThreadState.Stopped Then
            UploadThread = New Thread(AddressOf Upload_Upload)
        End If
        ' Index 0 is the server address and index 1 the local file, and Upload_Upload reads them
        ' in that order.
        UploadThread.Start({TextBox1.Text, TextBox2.Text})
    End Sub
    Private Sub Upload_UploadProgressChanged(sender As Object, e As Windows.Net.UploadProgressChangedEventArgs) Handles Upload.UploadProgressChanged
        ' Control updates go through BeginInvoke to the form's thread. Each lambda captures the
        ' same e, so all labels show this event's values.
        Me.BeginInvoke(
        Sub()
            MetroProgress1.Value = CLng(e.Percentage)
        End Sub)
        ' The taskbar is set directly with 100 as the maximum; if Percentage has a fraction, CInt
        ' rounds it, so 42.7 shows as 43.
        Me.Taskbar.SetProgressState(TaskbarProgressBarState.Normal)
        Me.Taskbar.SetProgressValue(CInt(e.Percentage), 100)
        Me.BeginInvoke(
        Sub()
            Label3.Text = e.Percentage & " %"
        End Sub)
        Me.BeginInvoke(
        Sub()
            Label4.Text = e.UploadSpeed & " KB/s"
        End Sub)
        ' SizeUnit is read when the event fires; with Megabytes chosen, Label2 reads for example
        ' "3 MB von 10 MB". Any other value leaves the label unchanged.
        If SizeUnit = Downloader.SizeUnit.Bytes Then
            Me.BeginInvoke(
            Sub()
                Label2.Text = e.BytesUploaded(Downloader.SizeUnit.Bytes) & " B von " & e.TotalBytes(Downloader.SizeUnit.Bytes) & " B"
            End Sub)
        ElseIf SizeUnit = Downloader.SizeUnit.Kilobytes Then
            Me.BeginInvoke(
            Sub()
                Label2.Text = e.BytesUploaded(Downloader.SizeUnit.Kilobytes) & " KB von " & e.TotalBytes(Downloader.SizeUnit.Kilobytes) & " KB"
            End Sub)
        ElseIf SizeUnit = Downloader.SizeUnit.Megabytes Then
            Me.BeginInvoke(
            Sub()
                Label2.Text = e.BytesUploaded(Downloader.SizeUnit.Megabytes) & " MB von " & e.TotalBytes(Downloader.SizeUnit.Megabytes) & " MB"
            End Sub)
        ElseIf SizeUnit = Downloader.SizeUnit.Gigabytes Then
            Me.BeginInvoke(
            Sub()
                Label2.Text = e.BytesUploaded(Downloader.SizeUnit.Gigabytes) & " GB von " & e.TotalBytes(Downloader.SizeUnit.Gigabytes) & " GB"
            End Sub)
        End If
        ' TimeUnit is read the same way; with Hours chosen, Label5 shows the remaining time in
        ' hours followed by "Stunden verbleibend".
        If TimeUnit = Downloader.TimeUnit.Seconds Then
            Me.BeginInvoke(
            Sub()
                Label5.Text = e.RemainingTime(Downloader.TimeUnit.Seconds) & " Sekunden verbleibend"
            End Sub)
        ElseIf TimeUnit = Downloader.TimeUnit.Minutes Then
            Me.BeginInvoke(
            Sub()
                Label5.Text = e.RemainingTime(Downloader.TimeUnit.Minutes) & " Minuten verbleibend"
            End Sub)
        ElseIf TimeUnit = Downloader.TimeUnit.Hours Then
            Me.BeginInvoke(
            Sub()
                Label5.Text = e.RemainingTime(Downloader.TimeUnit.Hours) & " Stunden verbleibend"
            End Sub)
        ElseIf TimeUnit = Downloader.TimeUnit.Days Then
            Me.BeginInvoke(
            Sub()
                Label5.Text = e.RemainingTime(Downloader.TimeUnit.Days) & " Tage verbleibend"
            End Sub)
        End If
    End Sub
    Private Sub Upload_Upload(Addresses As Object)
        ' The server address comes from TextBox1 and the local path from TextBox2. Both are read
        ' on the form's thread and handed to this one when it starts.
        Try
            ' This runs on the worker thread and reads Creds only after the dialog has filled it.
            Upload.UploadFile(Addresses(0), Addresses(1), Creds.UserName, Creds.Password)
        Catch ex As InvalidOperationException
            ' The window was closed during the upload: BeginInvoke finds no window, and the
            ' upload ends here.
        End Try
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ofd.Filter = "Alle Dateien(*.*)|*.*"
        ' TextBox2 changes only on OK, so cancelling keeps the path already entered.
        If (ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            TextBox2.Text = ofd.FileName
        End If
    End Sub
    ''' <summary>
    ''' These menu handlers change only the display unit. A running upload is unaffected, and its
    ''' next progress event uses the new unit.
    ''' </summary>
    Private Sub BytesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BytesToolStripMenuItem.Click
        SizeUnit = Downloader.SizeUnit.Bytes
    End Sub

    Private Sub KilobytesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KilobytesToolStripMenuItem.Click
        SizeUnit = Downloader.SizeUnit.Kilobytes
    End Sub

    Private Sub MegabytesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MegabytesToolStripMenuItem.Click
        SizeUnit = Downloader.SizeUnit.Megabytes
    End Sub

    Private Sub GigabytesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GigabytesToolStripMenuItem.Click
        SizeUnit = Downloader.SizeUnit.Gigabytes
    End Sub

    Private Sub SekundenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SekundenToolStripMenuItem.Click
        TimeUnit = Downloader.TimeUnit.Seconds
    End Sub

    Private Sub MinutenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinutenToolStripMenuItem.Click
        TimeUnit = Downloader.TimeUnit.Minutes
    End Sub

    Private Sub StundenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StundenToolStripMenuItem.Click
        TimeUnit = Downloader.TimeUnit.Hours
    End Sub

    Private Sub TageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TageToolStripMenuItem.Click
        TimeUnit = Downloader.TimeUnit.Days
    End Sub
End Class
End Namespace
