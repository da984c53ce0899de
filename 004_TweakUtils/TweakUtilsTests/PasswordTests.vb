Imports System.Collections.ObjectModel
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.Win32
Imports Xunit

' Form4's accounts and the password check at start. The modal dialogs (CredentialDialog, Dialog1, MessageBox)
' come up inside the handler under test: a timer answers them in turn as a user would.
Public Class PasswordTests
    Private Const AccountsPath As String = "Software\Sample Vendor\TweakUtils\Accounts"
    Private Const Alt1 As String = "82e31852c570ab2ca765a3c74e9153fd" ' MD5 of "Alt1"
    Private Const Neu2 As String = "5a962b42d6503a7c056cdfe8fb808f35" ' MD5 of "Neu2"

    Private ReadOnly Dialogs As New Answerer
    Private Shared ReadOnly Settings As Global.My.MySettings = Global.My.MySettings.Default

    <Fact>
    Public Sub Form4CreatesChangesAndDeletesAnAccount()
        Dim key = Registry.CurrentUser.CreateSubKey(AccountsPath) ' as Form1 does at its first start
        Settings.UsePasswordSecure = False
        Dim form As New TweakUtils.Form4
        Try
            form.Show()
            form.CheckBox1.Checked = True
            Assert.True(Settings.UsePasswordSecure And form.Panel2.Enabled)

            Dialogs.Answer(DialogResult.OK, "anna", "Alt1") : Dialogs.Answer(DialogResult.OK)
            form.CommandLink1.PerformClick()
            Assert.Equal({"anna"}, form.ListBox1.Items.Cast(Of String))
            Assert.Equal(Alt1, key.GetValue("anna"))

            ' Abbrechen creates nothing; the name of an account that exists is refused and its password stays.
            Dialogs.Answer(DialogResult.Cancel) : Dialogs.Answer(DialogResult.OK)
            form.CommandLink1.PerformClick()
            Dialogs.Forget()
            Dialogs.Answer(DialogResult.OK, "anna", "Neu2") : Dialogs.Answer(DialogResult.OK)
            form.CommandLink1.PerformClick()
            Assert.Equal("Benutzer vorhanden", Dialogs.Titles.Last)
            Assert.Equal({"anna"}, form.ListBox1.Items.Cast(Of String))
            Assert.Equal(Alt1, key.GetValue("anna"))

            ' Changing asks for the old password, then twice for the new one.
            Dialogs.Answer(DialogResult.OK, "anna", "Alt1") : Dialogs.Answer(DialogResult.OK, "Neu2", "Neu2") : Dialogs.Answer(DialogResult.OK)
            form.CommandLink2.PerformClick()
            Assert.Equal({"Verifizierung", "Erfolg"}, {Dialogs.Titles(5), Dialogs.Titles(7)})
            Assert.Equal(Neu2, key.GetValue("anna"))
            Assert.Equal("", Settings.NewPassword & "")

            ' The old password no longer deletes the account.
            Dialogs.Answer(DialogResult.OK, "anna", "Alt1") : Dialogs.Answer(DialogResult.OK)
            form.CommandLink3.PerformClick()
            Assert.Equal("Falsches Passwort", Dialogs.Titles.Last)
            Assert.Equal(Neu2, key.GetValue("anna"))

            Dialogs.Answer(DialogResult.OK, "anna", "Neu2") : Dialogs.Answer(DialogResult.OK)
            form.CommandLink3.PerformClick()
            Assert.Empty(form.ListBox1.Items)
            Assert.Null(key.GetValue("anna"))

            ' Closing with protection on and no account asks; "Nein" turns the protection off and closes.
            Dialogs.Answer(DialogResult.No)
            form.Close()
            Assert.Equal("Warnung", Dialogs.Titles.Last)
            Assert.False(Settings.UsePasswordSecure)
            Assert.True(form.IsDisposed)
        Finally
            Settings.UsePasswordSecure = False ' a failed step closes the form without the question
            form.Dispose()
        End Try
    End Sub

    ''' <summary>MyApplication with its OnStartup open: it raises Startup and tells whether the start goes on.</summary>
    Private Class App
        Inherits Global.My.MyApplication
        Public Function Start() As Boolean
            Return OnStartup(New StartupEventArgs(New ReadOnlyCollection(Of String)({})))
        End Function
    End Class

    <Fact>
    Public Sub StartLetsAStoredAccountInAndStopsAWrongOneOrAbbrechen()
        Dim key = Registry.CurrentUser.CreateSubKey(AccountsPath)
        key.SetValue("berta", Alt1)
        Dim app As New App
        Try
            Settings.UsePasswordSecure = True
            Dialogs.Answer(DialogResult.OK, "berta", "Alt1")
            Assert.True(app.Start())
            Dialogs.Answer(DialogResult.OK, "berta", "Neu2") : Dialogs.Answer(DialogResult.OK)
            Assert.False(app.Start())
            Assert.Equal("Anmeldung fehlgeschlagen", Dialogs.Titles.Last)
            ' Abbrechen ends the program.
            Dialogs.Answer(DialogResult.Cancel) : Dialogs.Answer(DialogResult.OK)
            Assert.False(app.Start())
            Assert.Equal(5, Dialogs.Titles.Count)
            ' Without protection the start asks nothing.
            Settings.UsePasswordSecure = False
            Assert.True(app.Start())
            Assert.Equal(5, Dialogs.Titles.Count)
        Finally
            Settings.UsePasswordSecure = False
            key.DeleteValue("berta")
        End Try
    End Sub
End Class
