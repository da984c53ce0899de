Imports System.Drawing.Imaging
Imports System.Threading
Namespace TweakUtils
Public Class Form7
    ''' <summary>
    ''' The selection window of a region capture, Nothing while none is open. Form10 hands the
    ''' dragged rectangle back through My.Settings.ScreenshotRect and MakeCustomScreenshot.
    ''' </summary>
    Private Auswahl As Form10

    Private Sub Form7_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A new window holds no picture yet, whatever the stored flag says.
        My.Settings.ScreenshotFinished = False
        ' CaptureMode 0 is the whole screen, 1 a region chosen on Form10.
        If My.Settings.CaptureMode = 1 Then
            RadioButton2.Checked = True
        Else
            RadioButton1.Checked = True
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then My.Settings.CaptureMode = 0
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then My.Settings.CaptureMode = 1
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The window itself must not be in the picture.
        Me.Hide()
        If My.Settings.CaptureMode = 1 Then
            ' Form10 covers the screen; on mouse-up it stores ScreenshotRect and calls
            ' MakeCustomScreenshot. The shared rectangle still holds the last region until a drag.
            Form10.scrshotrect = Rectangle.Empty
            Auswahl = New Form10()
            ' Maximized needs a window manager; these bounds cover the screen without one, too.
            Auswahl.StartPosition = FormStartPosition.Manual
            Auswahl.Bounds = Screen.PrimaryScreen.Bounds
            Auswahl.Show()
        Else
            ShowScreenshot(Screen.PrimaryScreen.Bounds)
        End If
    End Sub

    ''' <summary>
    ''' Captures the region stored in My.Settings.ScreenshotRect. While Form10 is open, the
    ''' rectangle is in its client coordinates and is turned into screen coordinates first.
    ''' </summary>
    Public Sub MakeCustomScreenshot()
        Dim rect As Rectangle = My.Settings.ScreenshotRect
        If Auswahl IsNot Nothing Then
            rect = Auswahl.RectangleToScreen(rect)
            Auswahl.Close()
            Auswahl = Nothing
        End If
        ' A click without a drag gives an empty rectangle.
        If rect.Width <= 0 OrElse rect.Height <= 0 Then
            Me.Show()
            MessageBox.Show("Es wurde kein Bereich ausgewählt. Ziehen Sie mit gedrückter Maustaste einen Rahmen auf.", "Screenshot", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        ShowScreenshot(rect)
    End Sub

    Private Sub ShowScreenshot(ByVal rect As Rectangle)
        ' Gives the hidden windows time to leave the screen before it is copied.
        Application.DoEvents()
        Thread.Sleep(200)
        Application.DoEvents()
        Dim bmp As New Bitmap(rect.Width, rect.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.CopyFromScreen(rect.Location, Point.Empty, rect.Size)
        End Using
        PictureBox1.Image = bmp
        My.Settings.ScreenshotFinished = True
        Me.Show()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Not My.Settings.ScreenshotFinished Then
            MessageBox.Show("Es wurde noch kein Screenshot erstellt.", "Screenshot", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The format follows the chosen filter: PNG, JPEG or Bitmap.
            Dim format As ImageFormat = ImageFormat.Png
            If SaveFileDialog1.FilterIndex = 2 Then format = ImageFormat.Jpeg
            If SaveFileDialog1.FilterIndex = 3 Then format = ImageFormat.Bmp
            PictureBox1.Image.Save(SaveFileDialog1.FileName, format)
        End If
    End Sub
End Class
End Namespace
