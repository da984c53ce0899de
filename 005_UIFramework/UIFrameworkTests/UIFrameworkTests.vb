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
    End Class

    ' The limit is checked before adding: 95 + 10 gives 105, and only the next call snaps to Maximum.
    <Fact>
    Public Sub ProgressbarChecksBeforeItAddsInIncrementAndPerformStep()
        Using bar As New UIFramework.Progressbar()
            bar.Value = 95
            bar.Increment(10)
            Assert.Equal(105L, bar.Value)
            bar.Increment(10)
            Assert.Equal(100L, bar.Value)
            bar.Value = 95
            bar.PerformStep()
            Assert.Equal(105L, bar.Value)
            bar.PerformStep()
            Assert.Equal(100L, bar.Value)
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

    ' Up/Right add SmallChange and Left/Down take it away, each checked against the limit before it
    ' changes Value.
    <Fact>
    Public Sub TrackBarArrowKeysStepByTheSmallChange()
        Using bar As New TestTrackBar() With {.SmallChange = 5}
            bar.Value = 98
            bar.Press(Keys.Right)
            Assert.Equal(103, bar.Value)
            bar.Press(Keys.Up)
            Assert.Equal(100, bar.Value)
            bar.Value = 2
            bar.Press(Keys.Down)
            Assert.Equal(-3, bar.Value)
            bar.Press(Keys.Left)
            Assert.Equal(0, bar.Value)
        End Using
    End Sub
End Class
