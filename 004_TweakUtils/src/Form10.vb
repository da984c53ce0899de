Namespace TweakUtils
Public Class Form10
    Private MousePos As Point
    Private MouseDwn As Boolean = False
    Public Shared Screenshot As Bitmap
    Public Shared scrshotrect As Rectangle

    Public Sub New()
        InitializeComponent()
        AddHandler Me.MouseMove, AddressOf Form10_MouseMove
    End Sub

    Private Sub Form10_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        MousePos = e.Location
        My.Settings.MousePos = MousePos
        MouseDwn = True

    End Sub

    Private Sub Form10_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs)

        ' While the button is held, the rectangle runs from the press point to the pointer, in
        ' whichever direction the user drags.
        If MouseDwn Then
            Dim start As Point = My.Settings.MousePos
            scrshotrect = New Rectangle(Math.Min(start.X, e.X), Math.Min(start.Y, e.Y), Math.Abs(e.X - start.X), Math.Abs(e.Y - start.Y))
        End If

    End Sub

    Private Sub Form10_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp


        My.Settings.ScreenshotRect = scrshotrect
        Form7.MakeCustomScreenshot()

    End Sub
End Class
End Namespace
