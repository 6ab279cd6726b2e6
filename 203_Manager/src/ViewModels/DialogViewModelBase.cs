/*
 * Binds a WPF window to a dialog view model and drives opening and closing through two events. The
 * constructor makes this the window's DataContext, sets its Owner to the shell window and
 * subscribes the handlers. On open, the handler calls Window.ShowDialog. On close, it runs
 * OnClosing, copies the result to the window and closes it. Command strings routed through
 * OnExecuteCommand run the accept, reject or cancel hook and then may raise the close request.
 */
using System;
using System.Windows;

namespace Manager.ViewModels
{
    public class DialogViewModelBase : ViewModelBase
    {
        /// <summary>
        /// The window is built with its parameterless constructor, so viewType must derive from
        /// Window or the cast throws.
        /// </summary>
        public DialogViewModelBase(Type viewType)
            : this((Window)Activator.CreateInstance(viewType))
        {
        }

        public DialogViewModelBase(Window view)
            : base()
        {
            view.DataContext = this;
            view.Owner = AppManager.ShellView as Window;

            // OnClosing runs before the window gets its result and closes.
            CloseRequest += (s, e) =>
            {
                this.OnClosing();
                view.DialogResult = e.Result;
                view.Close();
            };

            OpenRequest += (sender, e) =>
            {
                view.ShowDialog();
            };
        }

        /// <summary>
        /// Both events start with an empty handler, so raising them never needs a null check.
        /// </summary>
        public event EventHandler<CloseRequestEventArgs> CloseRequest = (s, e) => { };
        public event EventHandler<EventArgs> OpenRequest = (s, e) => { };

        public virtual bool? ShowDialog()
        {
            // Window.ShowDialog blocks inside the open handler until the window closes, so the
            // value returned is the one RaiseCloseRequest stored.
            this.RaiseOpenRequest();
            return this.DialogResult;
        }

        public bool? DialogResult { get; set; }

        public override void OnExecuteCommand(object obj)
        {
            switch (obj.ToString())
            {
                case "AcceptCommand":
                    this.OnAcceptCommandExecuted();
                    // Accept and reject close only when CloseOnSelect is set, with true or false.
                    // Cancel always closes, with a null result.
                    if (this.CloseOnSelect)
                        this.RaiseCloseRequest(true);
                    break;
                case "RejectCommand":
                    this.OnRejectCommandExecuted();
                    if (this.CloseOnSelect)
                        this.RaiseCloseRequest(false);
                    break;
                case "CancelCommand":
                    this.OnCancelCommandExecuted();
                    this.RaiseCloseRequest();
                    break;
                default:
                    base.OnExecuteCommand(obj);
                    break;
            }
        }

        public virtual void OnCancelCommandExecuted() { }
        public virtual void OnAcceptCommandExecuted() { }
        public virtual void OnRejectCommandExecuted() { }

        public virtual void RaiseCloseRequest()
        {
            this.RaiseCloseRequest(null);
        }

        public virtual void RaiseCloseRequest(bool? result)
        {
            // Stored before the event is raised, so ShowDialog returns it after the modal loop
            // ends.
            this.DialogResult = result;
            this.CloseRequest(this, new CloseRequestEventArgs(this.DialogResult));
        }

        public virtual void RaiseOpenRequest()
        {
            this.OpenRequest(this, EventArgs.Empty);
        }

        public bool CloseOnSelect { get; set; }

        public string Title { get; set; }
    }
}
