Imports System.Drawing
Imports System.Windows.Forms
Imports Xunit

Public Class UIFrameworkTests
    ' Subclasses that open the protected On* methods to the tests.
    Private Class TestSwitch
        Inherits UIFramework.Switch
        Public Sub Press()
            OnMouseDown(New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        End Sub
    End Class

    Private Class TestTrackBar
        Inherits UIFramework.TrackBar
        Public Sub Press(key As Keys)
            OnKeyDown(New KeyEventArgs(key))
        End Sub
        Public Sub Drag(fromX As Integer, toX As Integer)
            OnMouseDown(New MouseEventArgs(MouseButtons.Left, 1, fromX, 5, 0))
            OnMouseMove(New MouseEventArgs(MouseButtons.Left, 0, toX, 5, 0))
            OnMouseUp(New MouseEventArgs(MouseButtons.Left, 1, toX, 5, 0))
        End Sub
        Public Sub PaintTo(bmp As Bitmap)
            OnPaint(New PaintEventArgs(Graphics.FromImage(bmp), ClientRectangle))
        End Sub
    End Class

    Private Class TestDropDownButton
        Inherits UIFramework.DropDownButton
        Public Sub PressAndRelease(downX As Integer, upX As Integer)
            OnMouseDown(New MouseEventArgs(MouseButtons.Left, 1, downX, 10, 0))
            OnMouseUp(New MouseEventArgs(MouseButtons.Left, 1, upX, 10, 0))
        End Sub
        Public ReadOnly Property States As VisualStyles.PushButtonState()
            Get
                Return {ButtonState, DropDownButtonState}
            End Get
        End Property
    End Class

    ' Increment and PerformStep stop at Maximum: 95 + 10 gives 100.
    <Fact>
    Public Sub ProgressbarStopsAtMaximumInIncrementAndPerformStep()
        Using bar As New UIFramework.Progressbar()
            bar.Value = 95
            bar.Increment(10)
            Assert.Equal(100L, bar.Value)
            bar.Increment(10)
            Assert.Equal(100L, bar.Value)
            bar.Value = 95
            bar.PerformStep()
            Assert.Equal(100L, bar.Value)
            bar.PerformStep()
            Assert.Equal(100L, bar.Value)
        End Using
    End Sub

    <Fact>
    Public Sub ProgressbarMinimumCanFallAndMaximumCanRise()
        Using bar As New UIFramework.Progressbar() With {.Minimum = 10}
            bar.Minimum = 5
            bar.Maximum = 150
            Assert.Equal(5L, bar.Minimum)
            Assert.Equal(150L, bar.Maximum)
        End Using
    End Sub

    <Fact>
    Public Sub SwitchTogglesOnAMousePressAndRaisesStateChanged()
        Using sw As New TestSwitch()
            sw.CreateControl() ' its window is made although Text reads Nothing
            Dim states As New List(Of UIFramework.SwitchState)
            AddHandler sw.StateChanged, Sub() states.Add(sw.SwitchState)
            sw.Press()
            sw.Press()
            Assert.Equal({UIFramework.SwitchState.Right, UIFramework.SwitchState.Left}, states.ToArray())
        End Using
    End Sub

    ' Dashes come after each 5 typed characters, and deleting back over a dash does not put it back.
    <Fact>
    Public Sub SerialTextboxWritesDashesBetweenSegments()
        Using box As New UIFramework.SerialTextbox()
            For Each c As Char In "ABCDEFGHIJKLMNOPQRSTUVWXY"
                box.AppendText(c)
            Next
            Assert.Equal("ABCDE-FGHIJ-KLMNO-PQRST-UVWXY", box.Text)
            box.Text = "ABCDE-"
            box.Text = "ABCDE"
            Assert.Equal("ABCDE", box.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DropDownButtonRendererSplitsOffA20PixelArrowArea()
        Using button As New UIFramework.DropDownButton() With {.Size = New Size(100, 23)}
            Dim renderer As New UIFramework.DropDownButtonRenderer()
            Assert.Equal(New Rectangle(0, 0, 80, 23), renderer.GetButtonBounds(button))
            Assert.Equal(New Rectangle(80, 0, 20, 23), renderer.GetDropDownButtonBounds(button))
        End Using
    End Sub

    <Theory>
    <InlineData(ContentAlignment.TopLeft, TextFormatFlags.Default)>
    <InlineData(ContentAlignment.TopCenter, TextFormatFlags.HorizontalCenter)>
    <InlineData(ContentAlignment.TopRight, TextFormatFlags.Right)>
    <InlineData(ContentAlignment.MiddleLeft, TextFormatFlags.VerticalCenter)>
    <InlineData(ContentAlignment.MiddleCenter, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)>
    <InlineData(ContentAlignment.MiddleRight, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)>
    <InlineData(ContentAlignment.BottomLeft, TextFormatFlags.Bottom)>
    <InlineData(ContentAlignment.BottomCenter, TextFormatFlags.Bottom Or TextFormatFlags.HorizontalCenter)>
    <InlineData(ContentAlignment.BottomRight, TextFormatFlags.Bottom Or TextFormatFlags.Right)>
    Public Sub DropDownButtonRendererMapsTextAlignToFlags(align As ContentAlignment, flags As TextFormatFlags)
        Using button As New UIFramework.DropDownButton() With {.TextAlign = align}
            Assert.Equal(flags, New UIFramework.DropDownButtonRenderer().GetTextFormatFlags(button))
        End Using
    End Sub

    ' Up/Right add SmallChange and Left/Down take it away, each stopping at the limit.
    <Fact>
    Public Sub TrackBarArrowKeysStepByTheSmallChange()
        Using bar As New TestTrackBar() With {.SmallChange = 5}
            bar.Value = 98
            bar.Press(Keys.Right)
            Assert.Equal(100, bar.Value)
            bar.Press(Keys.Up)
            Assert.Equal(100, bar.Value)
            bar.Value = 2
            bar.Press(Keys.Down)
            Assert.Equal(0, bar.Value)
            bar.Press(Keys.Left)
            Assert.Equal(0, bar.Value)
        End Using
    End Sub

    ' Range 10 to 50 on a 210-pixel bar is 0.2 per pixel: the press at x 100 gives 30 and the move
    ' to x 150 gives 40, each seen by Scroll. Value 20 set from code puts the thumb, and the end of
    ' the filled bar, at x 50.
    <Fact>
    Public Sub TrackBarDragSetsValueAndTheFillFollowsValue()
        Using bar As New TestTrackBar() With {.Minimum = 10, .Maximum = 50, .Size = New Size(210, 20)}, bmp As New Bitmap(210, 20)
            Dim seen As New List(Of Integer)
            AddHandler bar.Scroll, Sub() seen.Add(bar.Value)
            bar.Drag(100, 150)
            Assert.Equal({30, 40}, seen.ToArray())
            bar.Value = 20
            bar.PaintTo(bmp)
            Assert.Equal(Color.FromArgb(18, 128, 35).ToArgb(), bmp.GetPixel(40, 10).ToArgb())
            Assert.Equal(SystemColors.ControlDark.ToArgb(), bmp.GetPixel(100, 10).ToArgb())
        End Using
    End Sub

    ' A press on the main area released outside the control is no click and leaves no Pressed look.
    ' Enabled again after being disabled, both areas are Normal.
    <Fact>
    Public Sub DropDownButtonClicksOnlyOnAReleaseInsideAndComesBackFromDisabled()
        Using button As New TestDropDownButton() With {.Size = New Size(100, 23)}
            Dim clicks As Integer = 0
            AddHandler button.ButtonClicked, Sub() clicks += 1
            button.PressAndRelease(10, 150)
            Assert.Equal(0, clicks)
            Assert.Equal({VisualStyles.PushButtonState.Normal, VisualStyles.PushButtonState.Normal}, button.States)
            button.PressAndRelease(10, 10)
            Assert.Equal(1, clicks)
            button.Enabled = False
            button.Enabled = True
            Assert.Equal({VisualStyles.PushButtonState.Normal, VisualStyles.PushButtonState.Normal}, button.States)
        End Using
    End Sub
End Class
