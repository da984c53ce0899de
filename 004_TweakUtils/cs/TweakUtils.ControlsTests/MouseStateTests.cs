using System;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace TweakUtils.ControlsTests
{
    /// <summary>
    /// Raises mouse input through the controls' own protected On* methods and reads the state that
    /// their painting follows.
    /// </summary>
    public class MouseStateTests
    {
        static readonly MouseEventArgs Left = new MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0);

        static void Raise(Control control, string on, EventArgs e = null)
        {
            typeof(Control).GetMethod(on, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(control, new object[] { e ?? Left });
        }

        static T State<T>(Control control, string field)
        {
            return (T)control.GetType().GetField(field, BindingFlags.Instance | BindingFlags.NonPublic).GetValue(control);
        }

        [Fact]
        public void ModernButtonGoesHoverPressedHoverNormalAndStaysAfterAPress()
        {
            using (var button = new ModernButton())
            {
                Raise(button, "OnMouseEnter", EventArgs.Empty);
                Assert.Equal(1, State<int>(button, "state"));
                Raise(button, "OnMouseDown");
                Raise(button, "OnMouseMove");
                Assert.Equal(2, State<int>(button, "state"));
                Raise(button, "OnMouseUp");
                Assert.Equal(1, State<int>(button, "state"));
                Raise(button, "OnMouseLeave", EventArgs.Empty);
                Assert.Equal(0, State<int>(button, "state"));

                // After the first press a move no longer brings back the hover look.
                Raise(button, "OnMouseMove");
                Assert.Equal(0, State<int>(button, "state"));
            }
        }

        [Fact]
        public void TileKeepsPressedWhileHeldAndReturnsToHoverAfterRelease()
        {
            using (var tile = new Tile())
            {
                Raise(tile, "OnMouseMove");
                Assert.Equal(Tile.MouseState.Hover, State<Tile.MouseState>(tile, "mState"));
                Raise(tile, "OnMouseDown");
                Raise(tile, "OnMouseMove");
                Assert.Equal(Tile.MouseState.Pressed, State<Tile.MouseState>(tile, "mState"));
                Raise(tile, "OnMouseUp");
                Raise(tile, "OnMouseMove");
                Assert.Equal(Tile.MouseState.Hover, State<Tile.MouseState>(tile, "mState"));
                Raise(tile, "OnMouseLeave", EventArgs.Empty);
                Assert.Equal(Tile.MouseState.Normal, State<Tile.MouseState>(tile, "mState"));
            }
        }

        [Fact]
        public void SwitcherTogglesOnClickAndDoubleClickAndReportsTheNewState()
        {
            using (var switcher = new Switcher())
            {
                var seen = Switcher.SwitchState.Left;
                int changes = 0;
                switcher.StateChanged += (s, e) => { seen = switcher.SwitcherState; changes++; };

                Raise(switcher, "OnMouseClick");
                Assert.Equal(Switcher.SwitchState.Right, seen);
                Raise(switcher, "OnMouseDoubleClick");
                Assert.Equal(Switcher.SwitchState.Left, switcher.SwitcherState);
                Assert.Equal(2, changes);

                Raise(switcher, "OnMouseMove");
                Assert.True(State<bool>(switcher, "hover"));
                Raise(switcher, "OnMouseLeave", EventArgs.Empty);
                Assert.False(State<bool>(switcher, "hover"));
            }
        }
    }
}
