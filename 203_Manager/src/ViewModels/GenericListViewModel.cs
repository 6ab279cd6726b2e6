using System;
using System.Collections;
using System.Reflection;
using System.Windows;
using System.Windows.Data;

namespace Manager.ViewModels
{
    /// <summary>
    /// A view model representing a generic list view.
    /// </summary>
    public class GenericListViewModel : DialogViewModelBase
    {
        /// <summary>
        /// Initializes a new instance of the <see cref="GenericListViewModel"/> class.
        /// </summary>
        /// <param name="viewType">Type of the view.</param>
        public GenericListViewModel(Type viewType) : base((Window)Activator.CreateInstance(viewType))
        {
            // This constructor compiles no filter, so Filter stays null.
            CloseOnSelect = true;
        }

        /// <summary>
        /// Initializes a new instance of the <see cref="GenericListViewModel"/> class.
        /// </summary>
        /// <param name="viewType">Type of the view.</param>
        /// <param name="filterDataType">Type of the filter data.</param>
        public GenericListViewModel(Type viewType, Type filterDataType)
            : this((Window)Activator.CreateInstance(viewType), filterDataType, null)
        {
        }

        /// <summary>
        /// Initializes a new instance of the <see cref="GenericListViewModel"/> class.
        /// </summary>
        /// <param name="viewType">Type of the view.</param>
        /// <param name="filterDataType">Type of the filter data.</param>
        /// <param name="filterPropertyName">Name of the filter property.</param>
        public GenericListViewModel(Type viewType, Type filterDataType, string filterPropertyName)
            : this((Window)Activator.CreateInstance(viewType), filterDataType, filterPropertyName)
        {
        }

        /// <summary>
        /// Initializes a new instance of the <see cref="GenericListViewModel"/> class.
        /// </summary>
        /// <param name="view">The view.</param>
        /// <param name="filterDataType">Type of the filter data.</param>
        /// <param name="filterPropertyName">Name of the filter property.</param>
        public GenericListViewModel(Window view, Type filterDataType, string filterPropertyName)
            : base(view)
        {
            CloseOnSelect = true;

            if (filterPropertyName == null)
            {
                // Without a property name, the search uses the item's Name property.
                filterPropertyName = "Name";
            }

            // The returned filter is shared with every other list of the same item type and
            // property, and it is null if that property does not exist.
            Filter = FilterMachine.CompileSearchLambda(filterDataType, filterPropertyName);
        }

        /// <summary>
        /// Applies the filter.
        /// </summary>
        protected virtual void ApplyFilter()
        {
            if (this.Filter == null)
            {
                return;
            }

            // This updates the text on the shared filter; the view predicate below checks this
            // model's own FilterText.
            this.Filter.FilterText = (FilterText == null) ? null : FilterText.ToLower();
            var view = DefaultView;
            if (view != null)
            {
                // Assigning Filter refreshes the view; a null filter text shows every item.
                view.Filter = item => FilterText != null ? Filter.FilterResult(item) : true;
            }
        }

        /// <summary>
        /// Called during the procedure of closing the Dialog.
        /// </summary>
        /// <returns>A boolean representing if the operation should be canceled.</returns>
        public override bool OnClosing()
        {
            // Clears the text on the shared filter so the next dialog using this item type does
            // not start out filtered.
            if (this.Filter != null)
            {
                Filter.FilterText = null;
            }
            return base.OnClosing();
        }

        /// <summary>
        /// Called after a property has changed.
        /// </summary>
        /// <param name="propertyName">Name of the changed property.</param>
        protected override void OnPropertyChanged(string propertyName)
        {
            // The filter is reapplied before base raises the notification, so listeners see the
            // already filtered view.
            switch (propertyName)
            {
                case "FilterText":
                    OnFilterTextChanged();
                    break;
            }
            base.OnPropertyChanged(propertyName);
        }

        /// <summary>
        /// Called after the Filter text has been changed.
        /// </summary>
        protected virtual void OnFilterTextChanged()
        {
            ApplyFilter();
        }

        /// <summary>
        /// Gets the filter
        /// </summary>
        public IFilterMachine Filter { get; protected set; }

        /// <summary>
        /// Gets or sets the item source.
        /// </summary>
        public virtual ICollection ItemCollection { get; set; }

        /// <summary>
        /// Gets or sets the selected items.
        /// </summary>
        public IList SelectedItems { get; set; }

        /// <summary>
        /// Gets the default list view.
        /// </summary>
        public ListCollectionView DefaultView
        {
            // Null when ItemSource is null or its default view is not a ListCollectionView.
            get { return CollectionViewSource.GetDefaultView(ItemSource) as ListCollectionView; }
        }

        /// <summary>
        /// Called during the procedure of cancelling a Dialog.
        /// </summary>
        public override void OnCancelCommandExecuted()
        {
            if (Filter != null)
            {
                // Cancelling sets the text to empty, not null; an empty string still excludes
                // items whose searched property is null.
                Filter.FilterText = string.Empty;
            }
            base.OnCancelCommandExecuted();
        }

        /// <summary>
        /// Gets the item source.
        /// </summary>
        public virtual IList ItemSource
        {
            get
            {
                if (ItemCollection == null)
                {
                    return null;
                }

                // Null when ItemCollection does not implement IList.
                return ItemCollection as IList;
            }
        }

        /// <summary>
        /// Gets or sets the index of the selected.
        /// </summary>
        public int SelectedIndex { get; set; }

        /// <summary>
        /// Called when a command with the given type has been executed.
        /// </summary>
        /// <param name="obj">The object with the used command parameter.</param>
        public override void OnExecuteCommand(object obj)
        {
            switch (obj.ToString())
            {
                case "Copy":
                    // Requires a selected item with a public Name property; otherwise nothing is copied.
                    var pi = SelectedItem == null ? null : SelectedItem.GetType().GetProperty("Name", BindingFlags.Public | BindingFlags.Instance);
                    var name = pi == null ? null : pi.GetValue(SelectedItem, null);
                    if (name != null)
                    {
                        Clipboard.SetText(name.ToString());
                    }
                    break;
                default:
                    base.OnExecuteCommand(obj);
                    break;
            }
        }

        /// <summary>
        /// Gets the selected item.
        /// </summary>
        public object SelectedItem
        {
            get
            {
                // An index of -1 or an index past the end yields null instead of throwing.
                if (ItemSource != null && SelectedIndex >= 0 && SelectedIndex < ItemSource.Count)
                {
                    return ItemSource[SelectedIndex];
                }

                return null;
            }
        }

        private string _filterText;

        /// <summary>
        /// Gets or sets the Text for filtering.
        /// </summary>
        public string FilterText
        {
            get { return _filterText; }
            set
            {
                // Setting an unchanged value neither raises a notification nor reapplies the
                // filter.
                if (value == _filterText)
                {
                    return;
                }

                _filterText = value;
                OnPropertyChanged(() => FilterText);
            }
        }
    }
}
