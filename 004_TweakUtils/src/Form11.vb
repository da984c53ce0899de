Imports Downloader
Imports System.Threading
Imports System.IO

Namespace TweakUtils
Public Class Form11
    Private WithEvents UpdateDownload As New Downloader.FileDownloader
    Dim UpdateThread As New Thread(AddressOf DownloadUpdate)

    Private Sub Form11_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        If My.Settings.GlassDesign Then
            GlassEnabled = True
        ElseIf Not My.Settings.GlassDesign Then
            GlassEnabled = False
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        End If

        UpdateThread.Start()

    End Sub

    Private Sub DownloadUpdate()
        Try
            UpdateDownload.DownloadFile(My.Settings.UpdateURL, Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads", UpdateDownload.FileName(My.Settings.UpdateURL)))
        Catch ex As InvalidOperationException
            ' The window was closed during the download: BeginInvoke finds no window, and the
            ' download ends here.
        End Try
    End Sub

    Private Sub UpdateDownload_DownloadFinished(sender As Object, e As Downloader.DownloadFinishedEventArgs) Handles UpdateDownload.DownloadFinished
        ' DownloadFinished is raised on UpdateThread, so the message and Close run on the form's thread.
        Me.Invoke(Sub()
                      Dim msg = MessageBox.Show("Die Datei befindet sich im Verzeichnis: " & Environment.NewLine & Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads") & Environment.NewLine & "Möchten Sie den Ordner öffnen?", "Erfolgreich aktualisiert", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                      If msg = System.Windows.Forms.DialogResult.Yes Then
                          Try
                              Process.Start(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads"))
                          Catch ex As System.ComponentModel.Win32Exception When Type.GetType("Mono.Runtime") IsNot Nothing
                              ' Mono 6 opens folders and documents only through xdg-open, the desktop's "Öffnen mit" (mono/mono#17204).
                              Process.Start("xdg-open", """" & Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads") & """")
                          End Try

                      End If
                      Me.Close()
                  End Sub)

    End Sub

    Private Sub UpdateDownload_DownloadProgressChanged(sender As Object, e As Downloader.DownloadProgressChangedEventArgs) Handles UpdateDownload.DownloadProgressChanged

        Me.BeginInvoke(Sub()
                           Me.MetroProgress1.Value = CLng(e.Percentage)
                       End Sub)
        Me.BeginInvoke(Sub()
                           Me.Label1.Text = e.BytesReceived(SizeUnit.Kilobytes) & " KB von " & e.TotalBytes(SizeUnit.Kilobytes) & " KB"
                       End Sub)
        Me.BeginInvoke(Sub()
                           Me.Label2.Text = e.Percentage.ToString & " %"
                       End Sub)
        Me.BeginInvoke(Sub()
                           Me.Label3.Text = e.DownloadSpeed & " KB/s"
                       End Sub)
        Me.BeginInvoke(Sub()
                           Me.Label4.Text = e.RemainingTime(TimeUnit.Seconds) & " sec verbleibend"
                       End Sub)
    End Sub
End Class
End Namespace
