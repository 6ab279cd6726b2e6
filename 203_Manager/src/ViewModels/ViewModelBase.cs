/*
 * Common view-model base with a generic command that raises CommandExecuted, IDataErrorInfo
 * validation routed to overridable members, a wait-cursor switch, and default add, delete and
 * closing hooks that subclasses override.
 */
using System;
using System.Linq.Expressions;
using System.Windows.Input;
using Manager.util;

namespace Manager.ViewModels
{
    public class ViewModelBase : NotificationObject, System.ComponentModel.IDataErrorInfo
    {
        /// <summary>
        /// Starts with an empty delegate so OnExecuteCommand can invoke it without a null check
        /// when nobody is subscribed.
        /// </summary>
        private EventHandler<CommandEventArgs> _commandExecuted = delegate { };

        public event EventHandler<CommandEventArgs> CommandExecuted
        {
            add { _commandExecuted += value; }
            remove { _commandExecuted -= value; }
        }

        public ICommand Command
        {
            // A new BasicCommand is built on every read, so bindings that read the property at
            // different times get different instances.
            get { return new BasicCommand(OnExecuteCommand, OnCanExecuteCommand); }
        }

        public virtual void OnExecuteCommand(object obj)
        {
            _commandExecuted(this, new CommandEventArgs(obj));
        }

        public virtual bool OnCanExecuteCommand(object obj)
        {
            return true;
        }

        public string this[string columnName]
        {
            // WPF treats a null or empty string as no error for the column; ValidateProperty
            // returns null unless overridden.
            get { return ValidateProperty(columnName); }
        }

        public string Error
        {
            get { return ValidationError; }
        }

        public virtual string ValidateProperty(string propertyName)
        {
            return null;
        }

        public virtual string ValidationError { get; set; }

        /// <summary>
        /// IsValid
        /// Indicates whether or not the view-model is valid
        /// This is opposed to IDataErrorInfo that forces us to implement a method just to give us this property
        /// </summary>
        public virtual bool IsValid
        {
            get { return true; }
        }

        

        public bool IsHidden { get; set; }

        public Cursor UICursor { get; set; }

        public void SetWaitCursor(bool busy)
        {
            // Only this method raises the change notification; assigning UICursor directly does
            // not update bindings.
            UICursor = busy ? Cursors.Wait : Cursors.Arrow;
            this.OnPropertyChanged<ViewModelBase>(x => x.UICursor);
        }

        public virtual void ExecuteAddCommand()
        {
        }

        public virtual void ExecuteDeleteCommand()
        {
        }

        public virtual bool CanExecuteAddCommand()
        {
            return true;
        }

        public virtual bool CanExecuteDeleteCommand()
        {
            return true;
        }

        public virtual bool OnClosing()
        {
            return true;
        }
    }
}
