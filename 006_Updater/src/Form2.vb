Imports System.IO
Imports System.Net

Public Class Form2

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Form2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Form1, the main form, is only hidden while this window is open.
        Application.Exit()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Button2.Enabled = False
        Label1.Text = "Das Update wird heruntergeladen..."

        Dim DownloadThread As New Threading.Thread(AddressOf DownloadUpdate)
        DownloadThread.Start()

    End Sub

    Private Sub DownloadUpdate()

        Dim URL As New Uri(My.Settings.UpdateURL)
        Dim Folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads")
        Dim File As String = Path.Combine(Folder, Path.GetFileName(URL.LocalPath))

        Try

            Directory.CreateDirectory(Folder)
            Dim Download As New Downloader.FileDownloader(URL, File)
            Download.DownloadFile()

            Me.BeginInvoke(Sub()

                               Me.Text = "Update heruntergeladen"
                               Label1.Text = "Das Update wurde heruntergeladen."
                               Label2.Text = "Gespeichert unter:"
                               Label3.Text = File
                               Label3.Visible = True

                           End Sub)

        Catch ex As Exception When TypeOf ex Is WebException OrElse TypeOf ex Is IOException

            Me.BeginInvoke(Sub()

                               Label1.Text = "Das Update konnte nicht heruntergeladen werden."
                               Label2.Text = ex.Message
                               Label3.Visible = False
                               Button2.Enabled = True

                           End Sub)

        End Try

    End Sub
End Class
