/*
 * Base for a workspace hosted by MainViewModel. It can wrap a ContentViewModel, re-raising its
 * property changes and delegating add permission, delete and validity checks to it. Closing runs
 * OnClosing, which validates the content and the workspace itself and blocks closing on errors,
 * then asks MainViewModel to close the active workspace. Saving and data-change notices go through
 * MainViewModel and AppManager. Assigning Translations switches the translation flag that
 * subclasses use to disable editing.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq.Expressions;
using System.Windows;
using System.Windows.Input;
using Manager.Models;
using Manager.Properties;
using Manager.UIModels;

namespace Manager.ViewModels
{
    public class WorkspaceViewModel : ViewModelBase
    {
        WorkspaceItemModel _workspaceItem;
        object _contentViewModel;
        string _header;
        string _rowCountText;
        object _headerAditionalContent;
        /// <summary>
        /// Public and writable from anywhere; kept in step by the Translations setter and reset by
        /// MasterDetailViewModel when the tab changes.
        /// </summary>
        public bool _isTranslation = false;
        ObservableCollection<TranslationUIModel> _translations;        

        public WorkspaceViewModel()
        {
            // Calls the virtual hook from the constructor, so subclass overrides run before the
            // subclass constructor bodies.
            InitialiseHeader();
            CloseWorkspaceCommand = new BasicCommand(OnCloseWorkspace);
        }

        public WorkspaceViewModel ParentWorkspace { get; set; }

        public WorkspaceItemModel WorkspaceItem
        {
            get { return _workspaceItem; }
            set
            {
                // Reassigning an equal item does nothing; no property-changed event is raised for
                // this property, only the OnWorkspaceItemChanged hook.
                if (Equals(_workspaceItem, value)) return;

                _workspaceItem = value;
                OnWorkspaceItemChanged();
            }
        }
        protected virtual void OnWorkspaceItemChanged()
        { }

        public virtual object ContentViewModel
        {
            get
            {
                return _contentViewModel;
            }
            set
            {
                // Detaches from the old content before attaching to the new, so a replaced content
                // object no longer forwards its changes here.
                if (_contentViewModel is INotifyPropertyChanged)
                    ((INotifyPropertyChanged)_contentViewModel).PropertyChanged -= ContentPropertyChanged;

                _contentViewModel = value;

                if (_contentViewModel is INotifyPropertyChanged)
                    ((INotifyPropertyChanged)_contentViewModel).PropertyChanged += ContentPropertyChanged;

                OnPropertyChanged<WorkspaceViewModel>(w => ContentViewModel);
            }
        }

        void ContentPropertyChanged(object sender, PropertyChangedEventArgs e)
        {
            // Forwards the content's event arguments unchanged, so a view bound to this workspace
            // sees the content's property names.
            OnPropertyChanged(e);
        }

        public virtual void OnListModified(System.Type t)
        { }

        /// <summary>
        /// Unlike the parameterless constructor, this one does not call InitialiseHeader; Header
        /// comes from the item's DisplayName when an item is given.
        /// </summary>
        public WorkspaceViewModel(WorkspaceItemModel item)
        {
            WorkspaceItem = item;
            if (item != null)
            {
                Header = item.DisplayName;
            }

            CloseWorkspaceCommand = new BasicCommand(OnCloseWorkspace);
        }

        public string Header
        {
            get { return _header; }
            set
            {
                // Unchanged values raise no notification.
                if (_header == value) return;

                _header = value;
                OnPropertyChanged<WorkspaceViewModel>(w => Header);
            }
        }

        public virtual string RowCountText
        {
            get { return _rowCountText; }
            set
            {
                _rowCountText = value;
                OnPropertyChanged<WorkspaceViewModel>(w => RowCountText);
            }
        }

        public object HeaderAditionalContent
        {
            get { return _headerAditionalContent; }
            protected set
            {
                _headerAditionalContent = value;
                OnPropertyChanged<WorkspaceViewModel>(w => HeaderAditionalContent);
            }
        }

        protected virtual void InitialiseHeader()
        { }

        public ICommand CloseWorkspaceCommand { get; set; }
        void OnCloseWorkspace(object data)
        {
            OnCloseWorkspace();
        }

        protected virtual void OnCloseWorkspace()
        {
            CloseWorkspace();
        }

        /// <summary>
        /// If OnClosing returns false the workspace stays open; otherwise MainViewModel closes the
        /// active workspace.
        /// </summary>
        public void CloseWorkspace()
        {
            // check validation rules (xceed like)
            if (OnClosing())
                MainViewModel.CloseActiveWorkspace();
        }

        public void ShowWorkspace()
        {
            MainViewModel.ShowWorkspace(this);
        }

        public override bool OnClosing()
        {
            return OnClosing(true);
        }

        public virtual bool OnClosing(bool validCheck)
        {
            // Do we really need to check validation?
            // Won't other layers identify errors better?
            if (!validCheck)
                return true;

            if (ContentViewModel != null && ContentViewModel is ViewModelBase)
            {
                // Invalid content blocks closing without a message; only this workspace's own
                // invalid state shows the notice.
                var built = (ViewModelBase)ContentViewModel;
                if (!built.IsValid)
                    return false;
            }

            if (!IsValid)
            {
                MessageBox.Show(LocalisationProvider.GetLocalisedMessage(
                    MessageResources.InvalidFormUndoChangesConfirm), LocalisationProvider.GetLocalisedText(TextResources.Notice), MessageBoxButton.OK);
                return false;
            }

            return true;
        }

        public virtual void RefreshView()
        { }

        public override bool CanExecuteAddCommand()
        {
            if (ContentViewModel != null && ContentViewModel is ViewModelBase)
                return ((ViewModelBase)ContentViewModel).CanExecuteAddCommand();

            // Without view-model content, adding is allowed only while this workspace is valid.
            return IsValid;
        }

        protected void NotifyDataChanged<T>(Expression<System.Func<T>> propertyExpression)
        {
            // The application-wide notice is raised before the property notification.
            NotifyDataChanged();
            OnPropertyChanged(propertyExpression);
        }

        protected void NotifyDataChanged()
        {
            AppManager.NotifyDataChanged ();
        }

        public virtual void ExecuteCopyCommand()
        {}

        public virtual void ExecuteSaveCommand()
        {
            // Saving one workspace saves everything through MainViewModel.SaveChanges.
            ExecuteSaveAllCommand();
        }

        public virtual void ExecuteSaveAllCommand()
        {
            MainViewModel.SaveChanges();
        }

        public override void ExecuteDeleteCommand()
        {
            // Does nothing when the content is missing or not a ViewModelBase.
            if (ContentViewModel != null && ContentViewModel is ViewModelBase)
                ((ViewModelBase)ContentViewModel).ExecuteDeleteCommand();
        }

        /// <summary>
        /// base method, always returns true
        /// </summary>
        public virtual bool CanExecuteRefreshCommand()
        { return true; }

        public virtual bool CanExecuteCloseCommand()
        { return true; }

        public ObservableCollection<TranslationUIModel> Translations
        {
            get
            {
                return _translations;
            }
            set
            {
                _translations = value;

                // Any non-null collection, even an empty one, counts as translation mode.
                if (value == null)
                    _isTranslation = false;
                else
                    _isTranslation = true;

                OnPropertyChanged(() => Translations);
            }
        }
    }
}
