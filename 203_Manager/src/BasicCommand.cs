/*
 * Wraps two delegates as a WPF ICommand: Execute passes the parameter to ExecuteMethod, and
 * CanExecute asks CanExecuteMethod. Both delegates have public setters, so they can be replaced
 * after construction. CommandEventArgs carries a single parameter object.
 */
using System;
using System.Windows.Input;

namespace Manager
{
	public class BasicCommand : ICommand
	{
		#region Constructors

		public BasicCommand(Action<object> executeMethod)
			: this(executeMethod, null)
		{
		}

		public BasicCommand(Action<object> executeMethod, Func<object, bool> canExecuteMethod)
		{
			this.ExecuteMethod = executeMethod;
			this.CanExecuteMethod = canExecuteMethod;
		}

		#endregion

		#region ICommand Members

		/// <summary>
		/// Handlers are attached to CommandManager.RequerySuggested instead of being stored here,
		/// so WPF re-queries CanExecute on its own and this class never raises the event.
		/// </summary>
		public event EventHandler CanExecuteChanged
		{
			add
			{
				CommandManager.RequerySuggested += value;
			}
			remove
			{
				CommandManager.RequerySuggested -= value;
			}
		}

		public bool CanExecute(object parameter)
		{
			// A null CanExecuteMethod leaves the command always enabled.
			return this.CanExecuteMethod == null || this.CanExecuteMethod(parameter);
		}

		public void Execute(object parameter)
		{
			if (this.ExecuteMethod == null) return;

			ExecuteMethod(parameter);
		}

		#endregion

		#region Public Properties

		public Func<object, bool> CanExecuteMethod { get; set; }
		public Action<object> ExecuteMethod { get; set; }

		#endregion
	}

	public class CommandEventArgs : EventArgs
	{
		public CommandEventArgs(object parameter)
		{
			this.CommandParameter = parameter;
		}

		public object CommandParameter { get; set; }
	}
}
