Imports Microsoft.Win32
Imports Xunit

' Form9, the logon screen options: Speichern writes them through Windows.Settings.LogonScreen.
Public Class LogonOptionsTests
    Private Const Machine As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\"
    Private Const CurrentVersion As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion"

    <Fact>
    Public Sub SpeichernSetsCtrlAltDelMessageAndShade()
        Using form As New TweakUtils.Form9
            form.Show()
            form.MetroSwitch1.SwitchState = UIFramework.SwitchState.Left ' "On"
            form.ComboBox1.SelectedIndex = 1 ' Dunkler Text, helle Buttons
            form.TextBox1.Text = "Hinweis"
            form.TextBox2.Text = "Nur für befugte Benutzer."
            form.MetroButton1.PerformClick()
            Assert.True(form.IsDisposed)
        End Using
        Assert.Equal(0, Registry.GetValue(Machine & "Windows NT\CurrentVersion\Winlogon", "DisableCAD", Nothing))
        Assert.Equal("Hinweis", Registry.GetValue(Machine & "Windows\CurrentVersion\Policies\System", "legalnoticecaption", Nothing))
        Assert.Equal("Nur für befugte Benutzer.", Registry.GetValue(Machine & "Windows\CurrentVersion\Policies\System", "legalnoticetext", Nothing))
        Assert.Equal(1, Registry.GetValue(Machine & "Windows\CurrentVersion\Authentication\LogonUI", "ButtonSet", Nothing))
        ' With no style chosen (always so on Windows 8) the style in use stays.
        Using form As New TweakUtils.Form9
            form.Show()
            form.MetroButton1.PerformClick()
        End Using
        Assert.Equal(1, Registry.GetValue(Machine & "Windows\CurrentVersion\Authentication\LogonUI", "ButtonSet", Nothing))
    End Sub

    ' Windows 8 has no Aero design: where the system's name says so, the style choice is off.
    <Theory>
    <InlineData("Windows 7 Professional", True)>
    <InlineData("Windows 8 Pro", False)>
    Public Sub StyleChoiceIsOffOnWindows8(productName As String, enabled As Boolean)
        Dim key = Registry.LocalMachine.CreateSubKey(CurrentVersion)
        key.SetValue("ProductName", productName)
        Try
            Using form As New TweakUtils.Form9
                form.Show()
                Assert.Equal(enabled, form.ComboBox1.Enabled)
            End Using
        Finally
            key.DeleteValue("ProductName")
        End Try
    End Sub
End Class
