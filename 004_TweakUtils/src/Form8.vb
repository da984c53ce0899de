' Shows a live percentage for each of eight counters, Core1 to Core8, as a progress bar plus a
' label beside it. A background thread reads the counters in a loop and hands every control update
' to the UI thread through Invoke. Load prepares the labels and starts that thread. FormClosing
' sets the shared StopMeasuring flag that ends the loop.
Namespace TweakUtils
Public Class Form8
    ''' <summary>
    ''' The thread is built together with the form but runs only after Load starts it. IsBackground
    ''' means the process does not wait for it on exit.
    ''' </summary>
    Dim MeasuringThread As New System.Threading.Thread(AddressOf StartMeasuring) With {.IsBackground = True}
    ''' <summary>
    ''' Written by FormClosing on the UI thread and read by the loop on the worker thread.
    ''' </summary>
    Dim StopMeasuring As Boolean

    ''' <summary>
    ''' Each pass reads one counter, rounds it to one decimal place and sets the bar, then copies
    ''' the bar's Value into its label. The label therefore shows what the bar actually holds. All
    ''' sixteen updates go through Invoke because this code runs off the UI thread.
    ''' </summary>
    Private Sub StartMeasuring()
        Do
            ' A failing read or Invoke, such as during closing, moves on to the next statement
            ' instead of ending the thread.
            On Error Resume Next
            Invoke(Sub()
                       MetroProgress1.Value = Math.Round(Core1.NextValue, 1)
                   End Sub)
            Invoke(Sub()
                       MetroLabel9.Text = MetroProgress1.Value & " %"
                   End Sub)
            Invoke(Sub()
                       MetroProgress2.Value = Math.Round(Core2.NextValue, 1)
                   End Sub)
            Invoke(Sub()
                       MetroLabel10.Text = MetroProgress2.Value & " %"
                   End Sub)
            Invoke(Sub()
                       MetroProgress3.Value = Math.Round(Core3.NextValue, 1)
                   End Sub)
            Invoke(Sub()
                       MetroLabel11.Text = MetroProgress3.Value & " %"
                   End Sub)
            Invoke(Sub()
                       MetroProgress4.Value = Math.Round(Core4.NextValue, 1)
                   End Sub)
            Invoke(Sub()
                       MetroLabel12.Text = MetroProgress4.Value & " %"
                   End Sub)
            Invoke(Sub()
                       MetroProgress5.Value = Math.Round(Core5.NextValue, 1)
                   End Sub)
            Invoke(Sub()
                       MetroLabel13.Text = MetroProgress5.Value & " %"
                   End Sub)
            Invoke(Sub()
                       MetroProgress6.Value = Math.Round(Core6.NextValue, 1)
                   End Sub)
            Invoke(Sub()
                       MetroLabel14.Text = MetroProgress6.Value & " %"
                   End Sub)
            Invoke(Sub()
                       MetroProgress7.Value = Math.Round(Core7.NextValue, 1)
                   End Sub)
            Invoke(Sub()
                       MetroLabel15.Text = MetroProgress7.Value & " %"
                   End Sub)
            Invoke(Sub()
                       MetroProgress8.Value = Math.Round(Core8.NextValue, 1)
                   End Sub)
            Invoke(Sub()
                       MetroLabel16.Text = MetroProgress8.Value & " %"
                   End Sub)
            ' Sets the refresh rate to about every 700 ms plus the Invoke time. The flag is tested
            ' only after this sleep.
            System.Threading.Thread.Sleep(700)
        Loop Until StopMeasuring
    End Sub

    Private Sub Form8_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Under Mono, Abort does not end a thread that waits in Invoke: the loop ends at the flag, and
        ' as a background thread it cannot keep the program running after the window closes.
        StopMeasuring = True
        MeasuringThread.Abort()
    End Sub

    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GlassEnabled is changed only when the saved setting is True.
        If My.Settings.GlassDesign = True Then
            GlassEnabled = True
        End If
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
        ' The priority is set before Start, and the thread starts only once all sixteen labels are
        ' transparent.
        MeasuringThread.Priority = Threading.ThreadPriority.Highest
        MeasuringThread.Start()
    End Sub
End Class
End Namespace
