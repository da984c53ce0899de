Namespace TweakUtils
''' <summary>
''' Dialog whose logon screen options are applied only when Save is clicked.
''' </summary>
Public Class Form9
    ''' <summary>
    ''' Represents a windows logon screen
    ''' </summary>
    Public LogonScreen As New Windows.Settings.LogonScreen
    ''' <summary>
    ''' Represents an operating system
    ''' </summary>
    Public OS As New Windows.Information.OS

    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Glas-Design soll aktiviert werden
        If My.Settings.GlassDesign = True Then

            Me.GlassEnabled = True

        End If

        'MetroGroup backColors einstellen
        Me.MetroGroup1.BackColor = SystemColors.Control
        Me.MetroGroup2.BackColor = SystemColors.Control
        Me.MetroGroup3.BackColor = SystemColors.Control

        'Windows 8 besitzt kein Aero-Design, also sollte die Stil-Auswahl deaktiviert werden
        If OS.Name.Contains("Windows 8") Then

            ' This matches Windows 8 and 8.1, and no other name with an 8 in it (Server 2008).
            Me.ComboBox1.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' With the designer margin of 0, 10, 0, 48 and a 357 by 348 client area, the rectangle is -1,
    ''' 9, 359 by 292, so its side edges fall outside the form and only the top and bottom borders
    ''' show.
    ''' </summary>
    Private Sub Form9_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        'Den Bereich innerhalb der GlassMargin füllen und umranden
        Dim marginRectangle As Rectangle = New Rectangle(GlassMargin.Left - 1, GlassMargin.Top - 1, Me.ClientRectangle.Width - GlassMargin.Left - GlassMargin.Right + 2, Me.ClientRectangle.Height - GlassMargin.Top - GlassMargin.Bottom + 2)
        e.Graphics.FillRectangle(SystemBrushes.Control, marginRectangle)
        e.Graphics.DrawRectangle(SystemPens.ControlDark, marginRectangle)
    End Sub

    ''' <summary>
    ''' Only switch state 0 sets the Ctrl+Alt+Del requirement; every other state clears it.
    ''' </summary>
    Private Sub MetroButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MetroButton1.Click

        'Eine neue Message definieren
        Dim message = New Windows.Message

        'Den Titel hinzufügen
        message.Title = Me.TextBox1.Text
        'Den Text hinzufügen
        message.Message = Me.TextBox2.Text

        'Ist die Strg+Alt+Entf Abfrage aktiviert?
        If Me.MetroSwitch1.SwitchState = UIFramework.SwitchState.Left Then

            'Ja, Einstellung übernehmen
            LogonScreen.UseStrgAltEntf = True

        Else
            'Nein, Einstellung übernehmen
            LogonScreen.UseStrgAltEntf = False

        End If

        'Neue Message übernehmen
        LogonScreen.Message = message

        'Neues Shade übernehmen; ohne Auswahl (auf Windows 8 immer) bleibt das bisherige
        If Me.ComboBox1.SelectedIndex <> -1 Then LogonScreen.ShadeStyle = SelectShadeType()

        'Settings.Changed auf True setzen, weil neues Shade eingestellt
        My.Settings.Changed = True

        'Formular schließen
        Me.Close()

    End Sub
    ''' <summary>
    ''' Setzt den Shadertyp des Logonscreens
    ''' </summary>
    ''' <returns>Returns a shade</returns>
    Function SelectShadeType() As Windows.Shades

        'Heller Text, dunkle Buttons
        If Me.ComboBox1.SelectedIndex = 0 Then

            ' These indexes follow the item order of ComboBox1, so reordering the items changes
            ' which shade each entry selects.
            Return Windows.Shades.Shade1

        End If

        'Dunkler Text, helle Buttons
        If Me.ComboBox1.SelectedIndex = 1 Then

            Return Windows.Shades.Shade2

        End If

        'Keine Schatten unter den Texten, durchsichtige Buttons
        If Me.ComboBox1.SelectedIndex = 2 Then

            Return Windows.Shades.Shade3

        End If

    End Function

End Class
End Namespace
