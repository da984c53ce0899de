/*
 * Puts each custom control on a shown form and pumps messages so they create handles and paint. It
 * then checks that the progress bar clamps its value, swaps its size on an orientation change and
 * paints with Maximum 0, and that RelayCommand runs its execute and can-execute delegates.
 */
using System.Drawing;
using System.Windows.Forms;
using Xunit;

namespace TweakUtils.ControlsTests
{
    // Nothing in the program uses these classes: one test uses them as built.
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
                // A step past Maximum stops at Maximum.
                bar.Increment(10);
                // 95 + 10 = 105, capped at Maximum 100; a second step stays at 100.
                Assert.Equal(100, bar.Value);
                bar.Increment(10);
                Assert.Equal(100, bar.Value);
            }
            int runs = 0;
            // CanExecute calls the second delegate, which is true only until the first Execute
            // raises runs to 1.
            var command = new RelayCommand(() => runs++, () => runs == 0);
            Assert.True(command.CanExecute(null));
            command.Execute(null);
            Assert.False(command.CanExecute(null));
        }

        [Fact]
        public void TheProgressBarSwapsItsSidesOnlyOnAChangeAndPaintsAnEmptyRange()
        {
            using (var bar = new ModernProgressBar { Size = new Size(200, 20) })
            using (var bitmap = new Bitmap(200, 200))
            {
                bar.Orientation = ModernProgressBar.BarOrientation.Horizontal;
                // Setting the orientation the bar already has leaves Size unchanged.
                Assert.Equal(new Size(200, 20), bar.Size);
                bar.Orientation = ModernProgressBar.BarOrientation.Vertical;
                // A change to vertical swaps width and height.
                Assert.Equal(new Size(20, 200), bar.Size);
                bar.Maximum = 0;
                // Passes as long as painting with a zero Maximum does not throw.
                bar.DrawToBitmap(bitmap, new Rectangle(0, 0, 20, 200));
            }
        }
    }
}
