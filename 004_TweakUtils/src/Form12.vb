' Shows a small live monitor of processor and memory load, placed in the bottom-right corner of
' the primary screen. Load applies the optional glass look, writes the fixed core counts once and
' positions the form. Each Timer1 tick then reads eight per-CPU counters plus a total counter into
' progress bars with percent labels. The same tick also refreshes the temperature text and the RAM
' usage bar.
Imports Windows.Information
Namespace TweakUtils
Partial Public Class Form12

    ''' <summary>
    ''' Processor and RAM are created with the form and queried again on every tick, so their
    ''' readings are always the current ones.
    ''' </summary>
    Dim Processor As New Windows.Information.Processor
    Dim RAM As New Windows.Information.RAM

    Private Sub Form12_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With the glass setting on, labels 1 to 24 get transparent backgrounds so the form's
        ' background shows through them, and GlassEnabled records that this look is active.
        If My.Settings.GlassDesign = True Then
            MetroLabel1.BackColor = Color.Transparent
            MetroLabel2.BackColor = Color.Transparent
            MetroLabel3.BackColor = Color.Transparent
            MetroLabel4.BackColor = Color.Transparent
            MetroLabel5.BackColor = Color.Transparent
            MetroLabel6.BackColor = Color.Transparent
            MetroLabel7.BackColor = Color.Transparent
            MetroLabel8.BackColor = Color.Transparent
            MetroLabel9.BackColor = Color.Transparent
            MetroLabel10.BackColor = Color.Transparent
            MetroLabel11.BackColor = Color.Transparent
            MetroLabel12.BackColor = Color.Transparent
            MetroLabel13.BackColor = Color.Transparent
            MetroLabel14.BackColor = Color.Transparent
            MetroLabel15.BackColor = Color.Transparent
            MetroLabel16.BackColor = Color.Transparent
            MetroLabel17.BackColor = Color.Transparent
            MetroLabel18.BackColor = Color.Transparent
            MetroLabel19.BackColor = Color.Transparent
            MetroLabel20.BackColor = Color.Transparent

            MetroLabel21.BackColor = Color.Transparent
            MetroLabel22.BackColor = Color.Transparent
            MetroLabel23.BackColor = Color.Transparent
            MetroLabel24.BackColor = Color.Transparent
            GlassEnabled = True
        End If

        ' Core and logical CPU counts are written only here, not on each tick.
        MetroLabel19.Text = Processor.Cores & " " & "Kerne"
        MetroLabel20.Text = Processor.LogicalProcessors & " " & "log. CPUs"

        ' Only the working area's size is used, so a 1920x1040 area and a 300x400 form give (1620,
        ' 640).
        Me.Location = New Point(Screen.PrimaryScreen.WorkingArea.Width - Me.Width, Screen.PrimaryScreen.WorkingArea.Height - Me.Height)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each label shows the bar's Value after assignment, which is the counter reading
        ' converted to the bar's whole-number value, not the raw reading.
        MetroProgress1.Value = CPU1.NextValue
        MetroLabel9.Text = MetroProgress1.Value & " %"
        MetroProgress2.Value = CPU2.NextValue
        MetroLabel10.Text = MetroProgress2.Value & " %"
        MetroProgress3.Value = CPU3.NextValue
        MetroLabel11.Text = MetroProgress3.Value & " %"
        MetroProgress4.Value = CPU4.NextValue
        MetroLabel12.Text = MetroProgress4.Value & " %"
        MetroProgress5.Value = CPU5.NextValue
        MetroLabel13.Text = MetroProgress5.Value & " %"
        MetroProgress6.Value = CPU6.NextValue
        MetroLabel14.Text = MetroProgress6.Value & " %"
        MetroProgress7.Value = CPU7.NextValue
        MetroLabel15.Text = MetroProgress7.Value & " %"
        MetroProgress8.Value = CPU8.NextValue
        MetroLabel16.Text = MetroProgress8.Value & " %"
        MetroProgress9.Value = CPUTotal.NextValue
        MetroLabel17.Text = MetroProgress9.Value & " %"
        MetroLabel18.Text = "T = " & Processor.Temperature

        ' The used value is divided by the physical size in MB, so 4096 used of 16384 gives 25.
        Dim RamPercent As Double = RAM.UsedRAM / RAM.PhysicalRAM(Windows.InfoType.MB) * 100
        MetroProgress10.Value = RamPercent
        MetroLabel21.Text = MetroProgress10.Value & " %"
        MetroLabel22.Text = RAM.UsedRAM & " MB" & Environment.NewLine & "von " & RAM.PhysicalRAM(Windows.InfoType.MB) & " MB"
    End Sub
End Class
End Namespace
