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

    Private ReadOnly Answers As New Queue(Of Tuple(Of DialogResult, String()))
    Private ReadOnly Titles As New List(Of String)
    Private WithEvents Answerer As New Timer With {.Interval = 50}
    Private Answered As Form
    Private Shared ReadOnly Settings As Global.My.MySettings = Global.My.MySettings.Default

    ''' <summary>The next dialog gets the texts in its text boxes (in tab order); OK presses its accept button.</summary>
    Private Sub Answer(result As DialogResult, ParamArray texts As String())
        Answers.Enqueue(Tuple.Create(result, texts))
        Answerer.Start()
    End Sub

    Private Sub Answerer_Tick(sender As Object, e As EventArgs) Handles Answerer.Tick
        Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dialog Is Nothing OrElse dialog Is Answered OrElse Answers.Count = 0 Then Return
        Answered = dialog
        Dim answer = Answers.Dequeue()
        If Answers.Count = 0 Then Answerer.Stop()
        Titles.Add(dialog.Text)
        Dim boxes = Controls(dialog).OfType(Of TextBox).OrderBy(Function(b) b.TabIndex).ToList()
        For i = 0 To answer.Item2.Length - 1
            boxes(i).Text = answer.Item2(i)
        Next
        If answer.Item1 = DialogResult.OK Then
            CType(dialog.AcceptButton, Button).PerformClick()
        Else
            dialog.DialogResult = answer.Item1
        End If
    End Sub

    Private Shared Function Controls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    <Fact>
    Public Sub Form4CreatesChangesAndDeletesAnAccount()
        Dim key = Registry.CurrentUser.CreateSubKey(AccountsPath) ' as Form1 does at its first start
        Settings.UsePasswordSecure = False
        Dim form As New TweakUtils.Form4
        Try
            form.Show()
            form.CheckBox1.Checked = True
            Assert.True(Settings.UsePasswordSecure And form.Panel2.Enabled)

            Answer(DialogResult.OK, "anna", "Alt1") : Answer(DialogResult.OK)
            form.CommandLink1.PerformClick()
            Assert.Equal({"anna"}, form.ListBox1.Items.Cast(Of String))
            Assert.Equal(Alt1, key.GetValue("anna"))

            ' Changing asks for the old password, then twice for the new one.
            Answer(DialogResult.OK, "anna", "Alt1") : Answer(DialogResult.OK, "Neu2", "Neu2") : Answer(DialogResult.OK)
            form.CommandLink2.PerformClick()
            Assert.Equal({"Verifizierung", "Erfolg"}, {Titles(2), Titles(4)})
            Assert.Equal(Neu2, key.GetValue("anna"))
            Assert.Equal("", Settings.NewPassword & "")

            ' The old password no longer deletes the account.
            Answer(DialogResult.OK, "anna", "Alt1") : Answer(DialogResult.OK)
            form.CommandLink3.PerformClick()
            Assert.Equal("Falsches Passwort", Titles.Last)
            Assert.Equal(Neu2, key.GetValue("anna"))

            Answer(DialogResult.OK, "anna", "Neu2") : Answer(DialogResult.OK)
            form.CommandLink3.PerformClick()
            Assert.Empty(form.ListBox1.Items)
            Assert.Null(key.GetValue("anna"))

            ' Closing with protection on and no account asks; "Nein" turns the protection off and closes.
            Answer(DialogResult.No)
            form.Close()
            Assert.Equal("Warnung", Titles.Last)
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
    Public Sub StartLetsARightAccountInAndStopsAWrongOrEmptyOne()
        Dim key = Registry.CurrentUser.CreateSubKey(AccountsPath)
        key.SetValue("berta", Alt1)
        Dim app As New App
        Try
            Settings.UsePasswordSecure = True
            Answer(DialogResult.OK, "berta", "Alt1")
            Assert.True(app.Start())
            Answer(DialogResult.OK, "berta", "Neu2") : Answer(DialogResult.OK)
            Assert.False(app.Start())
            Assert.Equal("Anmeldung fehlgeschlagen", Titles.Last)
            Answer(DialogResult.OK, "", "") : Answer(DialogResult.OK)
            Assert.False(app.Start())
            Assert.Equal(5, Titles.Count)
            ' Without protection the start asks nothing.
            Settings.UsePasswordSecure = False
            Assert.True(app.Start())
            Assert.Equal(5, Titles.Count)
        Finally
            Settings.UsePasswordSecure = False
            key.DeleteValue("berta")
        End Try
    End Sub
End Class
