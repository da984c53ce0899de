using Xunit;

namespace TweakUtils.ControlsTests
{
    // CanExecuteChanged forwards to WPF's CommandManager (PresentationCore), which Mono does not have,
    // so it is not tested here.
    public class RelayCommandTests
    {
        [Fact]
        public void CanExecuteAsksTheGivenFunctionEachTimeAndExecuteRunsTheTask()
        {
            bool allowed = false;
            int runs = 0;
            var command = new RelayCommand(() => runs++, () => allowed);

            Assert.False(command.CanExecute(null));
            allowed = true;
            Assert.True(command.CanExecute("egal"));
            command.Execute(null);
            Assert.Equal(1, runs);

            // Execute does not check CanExecute itself; that is left to the caller.
            allowed = false;
            command.Execute(null);
            Assert.Equal(2, runs);

            Assert.True(new RelayCommand(() => runs++).CanExecute(null));
        }
    }
}
