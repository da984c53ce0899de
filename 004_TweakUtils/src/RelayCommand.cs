using System;
using System.Windows.Input;

namespace TweakUtils
{
    /// <summary>
    /// An ICommand that relays what's done here to the command in the ViewModel.
    /// </summary>
    public class RelayCommand : ICommand
    {
        // Store the action and can-executer methods.
        // Readonly makes it so these can't be changed after construction.
        private readonly Action task;
        /// <summary>
        /// Asked each time WPF requeries, so it should be cheap and free of side effects.
        /// </summary>
        private readonly Func<bool> canExecuteEvaluator;

        /// <summary>
        /// Hooking into RequerySuggested lets WPF re-evaluate CanExecute on input and focus changes
        /// without manual raising; the subscription is held weakly, so handlers may need a strong
        /// reference elsewhere.
        /// </summary>
        public event EventHandler CanExecuteChanged
        {
            add { CommandManager.RequerySuggested += value; }
            remove { CommandManager.RequerySuggested -= value; }
        }

        /// <summary>
        /// Creates a customizable RelayCommand, which runs a task when it's executed and
        /// uses a separate method to determine if it can be executed.
        /// </summary>
        /// <param name="task">The task to perform upon execution</param>
        /// <param name="canExecuteEvaluator">The task to determine if this command is active</param>
        public RelayCommand(Action task, Func<bool> canExecuteEvaluator)
        {
            this.task = task;
            this.canExecuteEvaluator = canExecuteEvaluator;
        }

        /// <summary>
        /// Creates a RelayCommand of the simpler form that's primarily used for buttons -
        /// It runs a task upon execution and can always be executed.
        /// </summary>
        /// <param name="task">The task to perform upon execution</param>
        public RelayCommand(Action task) : this(task, () => true)
        {

        }

        /// <summary>
        /// The method to determine if this command is active.
        /// </summary>
        /// <param name="parameter">Any parameter, not used</param>
        /// <returns>True if the command is active, false if the command is not active</returns>
        public bool CanExecute(object parameter)
        {
            // The parameter is ignored, so CommandParameter bindings have no effect.
            return canExecuteEvaluator();
        }

        /// <summary>
        /// When this command is an active state, to run this command.
        /// </summary>
        /// <param name="parameter">Any parameter, not used</param>
        public void Execute(object parameter)
        {
            // Runs even when CanExecute is false if called directly; WPF controls check CanExecute
            // first.
            task();
        }
    }
}
