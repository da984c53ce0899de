Imports System.IO

Imports System.Media

Imports Microsoft.WindowsAPICodePack.Dialogs
Imports Microsoft.WindowsAPICodePack.Shell


Namespace TweakUtils
Partial Public Class Form1
    Inherits UIFramework.Form
    Private GadgetVersionShown As Boolean

    Public Sub RemoveTweakUtilsFromControlPanel()
        Dim ClsidKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CLSID", True)
        ClsidKey.DeleteSubKeyTree("{D14ED2E1-C75B-443c-BD7C-FC03B2F08C19}")
        ClsidKey.Close()
        Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace", True)
        key.DeleteSubKey("{D14ED2E1-C75B-443c-BD7C-FC03B2F08C19}")
        key.Close()
    End Sub

    Private Sub MetroCheck3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles MetroCheck3.CheckedChanged
        ' As with MetroCheck2: Load's setting of Checked leaves the Control Panel keys as they are.
        If FirstRun Then Exit Sub

        If MetroCheck3.Checked Then
            AddTweakUtilsToControlPanel()
            My.Settings.InControlPanel = True
        Else
            RemoveTweakUtilsFromControlPanel()
            My.Settings.InControlPanel = False
        End If

    End Sub

    Private Sub MetroButton12_Click(sender As System.Object, e As System.EventArgs) Handles MetroButton12.Click

        Dim result As DialogResult = MessageBox.Show("Die Bedienungsanleitung ist nicht mehr auf dem neuesten Stand. Möchten Sie sie trotzdem öffnen?", "Bedienungsanleitung", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If result = DialogResult.Yes Then
            Try
                Process.Start(Path.Combine(My.Application.Info.DirectoryPath, "Bedienungsanleitung.pdf"))
            Catch ex As System.ComponentModel.Win32Exception When Type.GetType("Mono.Runtime") IsNot Nothing
                ' Mono 6 opens documents and links only through xdg-open, the desktop's "Öffnen mit" (mono/mono#17204).
                Process.Start("xdg-open", """" & Path.Combine(My.Application.Info.DirectoryPath, "Bedienungsanleitung.pdf") & """")
            End Try
        End If

    End Sub


    Private Sub CommandLink5_Click(sender As System.Object, e As System.EventArgs) Handles CommandLink5.Click
        Form7.Show()
    End Sub

    Private Sub CommandLink3_Click(sender As System.Object, e As System.EventArgs) Handles CommandLink3.Click
        Form5.Show()
    End Sub

    Private Sub CommandLink4_Click(sender As System.Object, e As System.EventArgs) Handles CommandLink4.Click
        Form6.Show()
    End Sub

    Private Sub CommandLink1_Click(sender As System.Object, e As System.EventArgs) Handles CommandLink1.Click
        Form4.Show()
    End Sub

    Private Sub CommandLink2_Click(sender As System.Object, e As System.EventArgs) Handles CommandLink2.Click
        Form11.Show()
    End Sub

    Private Sub GadgetVersionAnzeigenversteckenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GadgetVersionAnzeigenversteckenToolStripMenuItem.Click
        If GadgetVersionShown Then
            Form12.Close()
            GadgetVersionShown = False
        ElseIf Not GadgetVersionShown Then
            Form12.Show()
            GadgetVersionShown = True
        End If
    End Sub

    Private Sub EinstellungenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EinstellungenToolStripMenuItem.Click
        Me.Show()
        TabControl1.SelectedTab = TabPage8
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        ' Application.Exit disposes no form, so the tray icon is taken down here, while the display is still there.
        NotifyIcon1.Visible = False
        Application.Exit()
    End Sub

    Private Sub MetroButton8_Click(sender As System.Object, e As System.EventArgs) Handles MetroButton8.Click
        Form2.Show()
    End Sub

    Private Sub MetroButton9_Click(sender As System.Object, e As System.EventArgs) Handles MetroButton9.Click
        ShowOverview()
    End Sub

    ''' <summary>
    ''' Under Mono, NotifyIcon(components) does not join the container, so components.Dispose misses the tray icon;
    ''' one left to the finalizer keeps the program from ending when the window is closed.
    ''' </summary>
    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        NotifyIcon1.Dispose()
    End Sub
End Class
End Namespace
