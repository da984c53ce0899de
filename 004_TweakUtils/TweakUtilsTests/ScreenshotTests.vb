Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' Form7's region screenshot: a rectangle dragged on Form10 is captured at its size.
Public Class ScreenshotTests
    Private Shared Sub Mouse(target As Form, name As String, x As Integer, y As Integer)
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    <Fact>
    Public Sub RegionDraggedOnForm10IsCapturedAtItsSize()
        ' The default instance, which Form10 calls back.
        Dim form7 As TweakUtils.Form7 = Global.My.MyProject.Forms.Form7
        Try
            form7.Show()
            form7.RadioButton2.Checked = True
            form7.Button1.PerformClick()
            Dim form10 = Application.OpenForms.OfType(Of TweakUtils.Form10)().Single()
            ' Dragged up and to the left: the rectangle still starts at the smaller corner.
            Mouse(form10, "OnMouseDown", 250, 220)
            Mouse(form10, "OnMouseMove", 50, 120)
            Mouse(form10, "OnMouseUp", 50, 120)
            Assert.Equal(New Rectangle(50, 120, 200, 100), Global.My.MySettings.Default.ScreenshotRect)
            Assert.Equal(New Size(200, 100), form7.PictureBox1.Image.Size)
            Assert.True(Global.My.MySettings.Default.ScreenshotFinished)
            Assert.Empty(Application.OpenForms.OfType(Of TweakUtils.Form10)())
        Finally
            form7.Dispose()
        End Try
    End Sub
End Class
