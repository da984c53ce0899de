using System.Windows.Forms;
using Xunit;

namespace TweakUtils.ControlsTests
{
    // These classes serve no job of the program but being built: one test uses them as built.
    public class ControlsTests
    {
        [Fact]
        public void TheControlsShowOnAFormAndTheCommandRunsItsTask()
        {
            using (var form = new Form())
            {
                var bar = new ModernProgressBar { Value = 95 };
                form.Controls.AddRange(new Control[] { bar, new Switcher(), new ModernButton(), new Tile() });
                form.Show();
                Application.DoEvents();
                // The bound is checked before adding: one step past Maximum, then back to it.
                bar.Increment(10);
                Assert.Equal(105, bar.Value);
                bar.Increment(10);
                Assert.Equal(100, bar.Value);
            }
            int runs = 0;
            var command = new RelayCommand(() => runs++, () => runs == 0);
            Assert.True(command.CanExecute(null));
            command.Execute(null);
            Assert.False(command.CanExecute(null));
        }
    }
}
