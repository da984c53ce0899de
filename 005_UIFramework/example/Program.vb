' Shows one of each UIFramework control on a UIFramework.Form.
Module Program
    Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New ExampleForm())
    End Sub
End Module

Public Class ExampleForm
    Inherits UIFramework.Form

    Private ReadOnly Status As New Label() With {.Location = New Point(12, 330), .AutoSize = True, .Text = "Bereit"}
    Private ReadOnly Group As New UIFramework.Groupbox() With {.Text = "Steuerelemente", .Location = New Point(12, 12), .Size = New Size(400, 310), .Round = True, .RoundRadius = 8}
    Private ReadOnly Switch1 As New UIFramework.Switch() With {.Location = New Point(16, 30), .Size = New Size(70, 23), .ShowText = True}
    Private ReadOnly Progress As New UIFramework.Progressbar() With {.Location = New Point(16, 70), .Size = New Size(360, 23), .Value = 40}
    Private ReadOnly Track As New UIFramework.TrackBar() With {.Location = New Point(16, 110), .Size = New Size(360, 25), .Value = 40}
    Private ReadOnly Menu1 As New ContextMenuStrip()
    Private ReadOnly DropDown As New UIFramework.DropDownButton() With {.Location = New Point(16, 150), .Size = New Size(160, 25), .Text = "Aktion"}
    Private ReadOnly Serial As New UIFramework.SerialTextbox() With {.Location = New Point(16, 195), .Size = New Size(250, 23)}
    Private ReadOnly Button1 As New UIFramework.Button() With {.Location = New Point(16, 240), .Size = New Size(160, 25), .Text = "Schritt weiter"}

    Public Sub New()
        Text = "UIFramework-Beispiel"
        ClientSize = New Size(424, 356)
        Menu1.Items.Add("Zurücksetzen", Nothing, Sub() Progress.Value = 0)
        Menu1.Items.Add("Voll", Nothing, Sub() Progress.Value = Progress.Maximum)
        DropDown.DropDownMenu = Menu1
        For Each c As Char In "ABCDEFGHIJKLMNO" ' typed one by one, so the dashes appear
            Serial.AppendText(c)
        Next
        Group.Controls.AddRange(New Control() {Switch1, Progress, Track, DropDown, Serial, Button1})
        Controls.AddRange(New Control() {Group, Status})
        AddHandler Switch1.StateChanged, Sub() Status.Text = "Schalter: " & Switch1.SwitchState.ToString()
        AddHandler Track.Scroll, Sub() Progress.Value = Track.Value
        AddHandler Button1.Click, Sub() Progress.PerformStep()
        AddHandler DropDown.ButtonClicked, Sub() Status.Text = "Aktion ausgeführt"
    End Sub
End Class
