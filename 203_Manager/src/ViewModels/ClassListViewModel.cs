/*
 * Runs a dialog that lists Type objects and lets the user narrow them by typing text that is
 * matched against each type's FullName. Setting FilterText raises a change notification, which the
 * OnPropertyChanged override catches. It then lower-cases the text, hands it to the compiled
 * filter and assigns the filter predicate again on the default collection view of ItemsSource. The
 * chosen type is exposed through SelectedItem, and the dialog closes once a selection is made.
 */
using System;
using System.Collections.Generic;
using System.Linq.Expressions;
using System.Windows;
using System.Windows.Data;

namespace Manager.ViewModels
{
    public class ClassListViewModel : DialogViewModelBase
    {
        /// <summary>
        /// viewType must be a Window type with a public parameterless constructor, otherwise the
        /// creation or the cast throws.
        /// </summary>
        public ClassListViewModel(Type viewType) : this((Window)Activator.CreateInstance(viewType))
        {
        }

        public ClassListViewModel(Window view)
            : base(view)
        {
            CloseOnSelect = true;
            Filter = FilterMachine.CompileSearchLambda(typeof(Type), "FullName");
        }

        private void ApplyFilter()
        {
            // Lower-cases the text before matching; a null FilterText stays null.
            Filter.FilterText = (FilterText == null ? null : FilterText.ToLower());

            if (DefaultView != null && Filter != null)
            {
                // Assigning a new predicate makes the view check every item again. The surrounding
                // test skips this when ItemsSource has no view or no filter exists.
                DefaultView.Filter = item => Filter.FilterResult(item);
            }
        }

        #region Public Properties

        public ListCollectionView DefaultView
        {
            get
            {
                // This is the shared default view for the list, so every control bound to
                // ItemsSource sees the same filtering.
                return CollectionViewSource.GetDefaultView(ItemsSource) as ListCollectionView;
            }
        }

        #region property change merges Linq X Filter setting
        protected override void OnPropertyChanged(string propertyName)
        {
            switch (propertyName)
            {
                case "FilterText":
                    OnFilterTextChanged();
                    break;
            }

            // The base notification still runs, after the filter has been applied again.
            base.OnPropertyChanged(propertyName);
        }
        protected virtual void OnFilterTextChanged()
        {
            ApplyFilter();
        }
        #endregion

        #region IappFilter implementation
        public IFilterMachine Filter { get; private set; }
        private string _filterText;
        public string FilterText
        {
            get { return _filterText; }
            set
            {
                // Unchanged text returns early, so no notification is raised and the list is not
                // filtered again.
                if (value == _filterText)
                    return;
                _filterText = value;
                OnPropertyChanged(() => FilterText);
            }
        }

        #endregion

        public override void OnCancelCommandExecuted()
        {
            Filter.FilterText = string.Empty;
            base.OnCancelCommandExecuted();
        }

        private List<System.Type> _itemsSource;
        public List<System.Type> ItemsSource
        {
            get
            {
                return this._itemsSource;
            }
            set
            {
                if (this._itemsSource != value)
                {
                    this._itemsSource = value;
                    this.OnPropertyChanged(() => ItemsSource);
                }
            }
        }

        private System.Type _selectedItem;
        public System.Type SelectedItem
        {
            get
            {
                return this._selectedItem;
            }
            set
            {
                if (this._selectedItem != value)
                {
                    this._selectedItem = value;
                    this.OnPropertyChanged(() => SelectedItem);
                }
            }
        }
        #endregion
    }
}
