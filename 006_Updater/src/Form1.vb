Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions

Public Class Form1

    ''' <summary>
    ''' Created once with the form; a Thread can be started only once, which is why Button2_Click
    ''' starts it only while it is still Unstarted.
    ''' </summary>
    Private UpdateThread As New Threading.Thread(AddressOf CheckUpdates)

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Application.Exit()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Runs on the background thread, so every change to controls or to Form2 is queued to the UI
    ''' thread through BeginInvoke instead of being made directly.
    ''' </summary>
    Private Sub CheckUpdates()

        Dim CurrentVersion As String
        Dim NewVersion As String

        Me.BeginInvoke(Sub() Me.ProgressBar1.Style = ProgressBarStyle.Marquee)

        CurrentVersion = String.Empty

        Try

            ' The version compared later is the FileVersion string of TweakUtils.exe in the
            ' updater's own directory.
            CurrentVersion = FileVersionInfo.GetVersionInfo(Path.Combine(My.Application.Info.DirectoryPath, "TweakUtils.exe")).FileVersion

        Catch ex As FileNotFoundException

            MessageBox.Show("Die Datei TweakUtils.exe konnte nicht gefunden werden. Bitte stellen Sie sicher, dass sich der Updater im selben Ordner wie die Datei TweakUtils.exe befindet.", "Datei nicht gefunden", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Ends the marquee animation before leaving, so the form no longer looks busy after
            ' the error.
            Me.BeginInvoke(Sub() Me.ProgressBar1.Style = ProgressBarStyle.Continuous)
            Exit Sub

        End Try

        Dim client As New WebClient
        Dim info() As String

        Try

            ' The server text is split on "%": a reply "a%b" gives info(0) = "a" as the published
            ' version and info(1) = "b" as the update address.
            info = Regex.Split(client.DownloadString(New Uri("http://updates.example/documents/tweakutils_version.txt")), "%")

        Catch ex As WebException

            MessageBox.Show("Die Versionsinformationen konnten nicht abgerufen werden: " & ex.Message, "Verbindungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.BeginInvoke(Sub() Me.ProgressBar1.Style = ProgressBarStyle.Continuous)
            Exit Sub

        End Try

        NewVersion = info(0)

        ' Stored in application settings for use elsewhere.
        My.Settings.UpdateURL = info(1)

        Threading.Thread.Sleep(3000)

        ' Plain string comparison, so any difference in the version text counts as an available
        ' update, whichever side is higher.
        If CurrentVersion <> NewVersion Then

            Me.BeginInvoke(Sub()


                               Form2.Text = "Update verfügbar"
                               Form2.Label1.Text = "Sie benutzen eine alte Version von TweakUtils."
                               Form2.Label2.Text = "Aktuelle Version: " & CurrentVersion
                               Form2.Label3.Text = "Neue Version: " & NewVersion
                               Form2.Button2.Visible = True
                           End Sub)

            Threading.Thread.Sleep(3000)

            ' BeginInvoke calls run in the order queued, so the labels are set before Form2 is
            ' shown and this form hidden.
            Me.BeginInvoke(Sub()

                               Form2.Show()
                               Me.Hide()

                           End Sub)

        ElseIf CurrentVersion = NewVersion Then

            Me.BeginInvoke(Sub()


                               Form2.Text = "Kein Update verfügbar"
                               Form2.Label1.Text = "Das Programm ist auf dem neuesten Stand."
                               Form2.Label2.Text = CurrentVersion
                               ' No new version exists, so the third label is hidden rather than
                               ' left with old text.
                               Form2.Label3.Visible = False
                               Form2.Button2.Visible = False

                           End Sub)

            Threading.Thread.Sleep(3000)

            Me.BeginInvoke(Sub()


                               Form2.Show()
                               Me.Hide()

                           End Sub)

        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Repeated clicks do nothing once the check has started.
        If UpdateThread.ThreadState = Threading.ThreadState.Unstarted Then
            UpdateThread.IsBackground = True
            UpdateThread.Start()
        End If

    End Sub
End Class
