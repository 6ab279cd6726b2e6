/*
 * Shows the menu items as a filterable list. UpdateList wraps the items returned by
 * MenuDesignHelper in their default collection view and attaches a case-insensitive substring
 * filter on DisplayName. Setting Filter refreshes that view, and CommClear resets the filter to
 * empty.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Data;
using System.Windows.Input;

using Manager.UIModels;

using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.ViewModels
{
    internal class DesignMenusMainListViewModel : NavItemContentViewModelBase
    {
        private MenuItemUIModel _selectedRootItem;
		private ICollectionView _collectionItemsMenus;

        public MenuItemUIModel SelectedRootItem
        {
            get { return _selectedRootItem; }
            set { 
                _selectedRootItem = value;
                OnPropertyChanged(() => SelectedRootItem);
            }
		}

		public ICollectionView CollectionItemsMenus
		{
			get { return _collectionItemsMenus; }
			set
			{ 
				_collectionItemsMenus = value;
				OnPropertyChanged("CollectionItemsMenus");
			}
		}
		
		/// <summary>
		/// Read only by UpdateList. Calling UpdateList again rebinds the view to whatever the
		/// helper returns at that time.
		/// </summary>
		public IEnumerable Menus
        {
            get { return MenuDesignHelper.GetMenuItems(MenuItemTypes.Menu); }
        }
		
		string _filter = "";
		public ICommand CommClear { get; private set; }
		
        public string Filter
        {
            // The stored text keeps its case, and the change check in the setter compares raw
            // values. Reads return upper case so ContainsFilter can compare against an upper-cased
            // DisplayName.
            get { return _filter.ToUpperInvariant(); }
            set
            {
                if (_filter != value)
                {
                    _filter = value;
					// The view must already exist, which the constructor ensures by calling
					// UpdateList before any filter can be set.
					CollectionItemsMenus.Refresh();
                    OnPropertyChanged("Filter");
                }
            }
        }
		
		public DesignMenusMainListViewModel()
		{
        CommClear = new BasicCommand(ClearFilter);
				
		UpdateList();
		}
		
		public void ClearFilter(object obj)
        {
            Filter = "";
        }
		
		public void UpdateList()
        {
            CollectionItemsMenus = CollectionViewSource.GetDefaultView(Menus);
            CollectionItemsMenus.Filter = ContainsFilter;
			OnPropertyChanged(() => CollectionItemsMenus);
        }					

        /// <summary>
        /// Items that are not MenuItemUIModel are always hidden. An empty filter shows every model.
        /// Otherwise the match is a substring test: the filter "cust" shows "Customer Orders".
        /// </summary>
        private bool ContainsFilter(object item)
        {
            MenuItemUIModel model = item as MenuItemUIModel;
            if (model == null)
                return false;

            if (string.IsNullOrEmpty(Filter))
                return true;

            if (model.DisplayName.ToUpperInvariant().Contains(Filter))
                return true;
            return false;
        }

    }
}
