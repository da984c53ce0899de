Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Text

Namespace TweakUtils
Public Class Form4

    Public CredentialDialog As New CredentialDialog
    Public AccountsRegKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Sample Vendor\TweakUtils\Accounts", True)
    Private Sub Form4_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If My.Settings.UsePasswordSecure AndAlso ListBox1.Items.Count = 0 Then
            e.Cancel = True
            Dim Dialog As DialogResult = MessageBox.Show("Sie müssen einen Benutzer erstellen um den Passwortschutz nutzen zu können." & Environment.NewLine & "Wenn Sie keinen Benutzer erstellen wird der Passwortschutz deaktiviert." & Environment.NewLine & "Möchten Sie noch einen Benutzer erstellen?", "Warnung", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            If Dialog = DialogResult.Yes Then
                e.Cancel = True
            ElseIf Dialog = DialogResult.No Then
                My.Settings.UsePasswordSecure = False
                e.Cancel = False
            ElseIf Dialog = DialogResult.None Then
                My.Settings.UsePasswordSecure = False
                e.Cancel = False
            End If
        End If
        My.Settings.Save()
    End Sub

    Private Sub Form4_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
        Dim theRect = New Rectangle(GlassMargin.Left - 1, GlassMargin.Top - 1, ClientRectangle.Width - GlassMargin.Left - GlassMargin.Right + 2, ClientRectangle.Height - GlassMargin.Top - GlassMargin.Bottom + 2)
        e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(&HF0, &HF0, &HF0)), theRect)
        Dim Font As New Font("Segoe UI Light", 20)
        Dim Br As New SolidBrush(Me.ForeColor)
        e.Graphics.DrawString("Passwortschutz konfigurieren", Font, Br, 0, 3)
        Panel1.BackColor = Color.Transparent
        Panel2.BackColor = Color.Transparent
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        My.Settings.UsePasswordSecure = CheckBox1.Checked
        Panel2.Enabled = CheckBox1.Checked
    End Sub

    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If My.Settings.GlassDesign = True Then
            Me.GlassEnabled = True
        End If

        CheckBox1.Checked = My.Settings.UsePasswordSecure
        Panel2.Enabled = CheckBox1.Checked

        Try
            ListBox1.Items.Clear()
            ListBox1.Items.AddRange(AccountsRegKey.GetValueNames)
        Catch ex As Security.SecurityException
            MessageBox.Show("Art: SecurityException" & Environment.NewLine & "Nachricht:" & Environment.NewLine & ex.Message & Environment.NewLine & "Starten Sie TweakUtils mit Administratorrechten.", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As System.NullReferenceException
        End Try

    End Sub

    Function MD5StringHash(ByVal strString As String) As String

        Dim Md5Hash As New Security.Cryptography.MD5CryptoServiceProvider

        Dim strStringHashed As String = ""

        Dim arrDataHash() As Byte
        Dim arrData() As Byte

        Dim strTempData As String = ""

        arrData = System.Text.Encoding.ASCII.GetBytes(strString)

        arrDataHash = Md5Hash.ComputeHash(arrData)

        For intCount As Integer = 0 To arrDataHash.Length - 1

            strTempData = System.Convert.ToString(arrDataHash(intCount), 16)

            If strTempData.Length = 1 Then strTempData = "0" & strTempData

            strStringHashed = strStringHashed & strTempData

        Next

        Return strStringHashed

    End Function

    Private Sub CommandLink2_Click(sender As Object, e As EventArgs) Handles CommandLink2.Click
        Dim Credential As New Net.NetworkCredential
        CredentialDialog.ShowCredentialDialog("Verifizierung", "Bitte geben Sie den Benutzernamen und das alte Passwort an um das Passwort ändern zu können.", Credential, Nothing)
        If MD5StringHash(Credential.Password) = CStr(AccountsRegKey.GetValue(Credential.UserName)) Then
            If Dialog1.ShowDialog = DialogResult.OK Then
                Dim NewValue$ = MD5StringHash(My.Settings.NewPassword)
                My.Settings.NewPassword = Nothing
                AccountsRegKey.SetValue(Credential.UserName, NewValue)
                MessageBox.Show("Das Passwort wurde erfolgreich geändert.", "Erfolg", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Der Vorgang wurde abgebrochen.", "Abbruch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            MessageBox.Show("Das Passwort wurde falsch angegeben oder wurde dem falschen Benutzer zugeordnet.", "Falsches Passwort", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub CommandLink3_Click(sender As Object, e As EventArgs) Handles CommandLink3.Click
        Dim Credential As New Net.NetworkCredential
        CredentialDialog.ShowCredentialDialog("Verifizierung", "Geben Sie den Benutzernamen und das Passwort an um den Benutzer zu löschen.", Credential, Nothing)
        If MD5StringHash(Credential.Password) = CStr(AccountsRegKey.GetValue(Credential.UserName)) Then
            AccountsRegKey.DeleteValue(Credential.UserName)
            MessageBox.Show("Der Benutzer wurde erfolgreich gelöscht.", "Erfolg", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Das Passwort wurde falsch angegeben oder wurde dem falschen Benutzer zugeordnet.", "Falsches Passwort", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        ListBox1.Items.Clear()
        ListBox1.Items.AddRange(AccountsRegKey.GetValueNames)

    End Sub


    Private Sub CommandLink1_Click(sender As Object, e As EventArgs) Handles CommandLink1.Click
        Dim Credential As New Net.NetworkCredential
        If CredentialDialog.ShowCredentialDialog("Neues Konto erstellen", "Bitte geben Sie ihren Benutzernamen und ihr Passwort an um ein neues Konto zu erstellen.", Credential, Nothing) <> DialogResult.OK Then Exit Sub
        Dim StrName$ = Credential.UserName
        If AccountsRegKey.GetValue(StrName) IsNot Nothing Then
            MessageBox.Show("Der Benutzer existiert bereits. Sein Passwort ändern Sie mit ""Passwort ändern"".", "Benutzer vorhanden", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        AccountsRegKey.SetValue(StrName, MD5StringHash(Credential.Password), RegistryValueKind.String)
        MessageBox.Show("Der Benutzer wurde erfolgreich erstellt.", "Erfolg", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ListBox1.Items.Clear()
        ListBox1.Items.AddRange(AccountsRegKey.GetValueNames)
    End Sub
End Class
End Namespace
