/*
 * Backs a dialog that collects a new menu item's description, its type and an optional base item
 * to inherit from. Setting ItemType creates or retypes the wrapped MenuItem, and ShowDialog then
 * lists menu items of that type, sorted by description, for the inheritance choice. Each typed
 * description passes through CheckDescriptionText, which strips leading spaces into MenuItem and
 * flags blank input. The Accept command stays disabled while that flag is set, and accepting
 * writes the base item id and the description onto MenuItem.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using Manager.UIModels;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.ViewModels
{
    public class AddMenuItemDialogViewModel : DialogViewModelBase
    {
        private string _menuItemDesc;
        private bool _isInheriting;
        private MenuItem _menuItem;
        /// <summary>
        /// Starts true, so Accept is disabled until text other than spaces has been entered.
        /// </summary>
        private bool isOnlySpaces = true;

        public string MenuItemDesc
        {
            get
            {
                return _menuItemDesc;
            }
            set
            {
                CheckDescriptionText(value);
                // For "  Sales" the check stores "Sales" both in MenuItem and here; for "   " or
                // "" this field becomes empty while MenuItem keeps its previous description.
                _menuItemDesc = isOnlySpaces ? string.Empty : MenuItem.MenuItemDesc;                
                OnPropertyChanged(() => MenuItemDesc);
            }
        }

        /// <summary>
        /// viewType must derive from Window and have a parameterless constructor, since Activator
        /// creates the instance and the result is cast to Window.
        /// </summary>
        public AddMenuItemDialogViewModel(Type viewType)
            : this((Window)Activator.CreateInstance(viewType))
            { }

        public AddMenuItemDialogViewModel(Window view)
            : base(view)
        {
            CloseOnSelect = true;
        }

        public override bool? ShowDialog()
        {
            // ItemType should be set first, as it decides which menu items are offered; the outer
            // select only casts the sorted nodes back.
            ItemsSource =
                    from n in from node in MenuDesignHelper.GetMenuItems(ItemType).OfType<MenuItemUIModel>()
                              orderby node.MenuItemDesc
                              select node
                    select ((MenuItemUIModel)n);

            return base.ShowDialog();
        }

        #region Public Properties
        public object SelectedItem { get; set; }
        public MenuItemTypes ItemType
        {
            get
            {
                return (MenuItemTypes)MenuItem.Type;
            }
            set
            {
                // When no MenuItem exists yet, setting the type creates one with a fresh id, so
                // the type is not lost to the getter's lazy creation.
                if (_menuItem == null)
                    _menuItem = new MenuItem { MenuItemID = Guid.NewGuid(), Type = (Int32)value };
                else
                    MenuItem.Type = (Int32)value;
            }
        }

        public bool IsInheriting
        {
            get { return _isInheriting; }
            set
            {
                _isInheriting = value;                
                OnPropertyChanged(() => IsInheriting);
                
            }
        }

        public Visibility InheritPossibility { get; set; }

        public MenuItem MenuItem
        {
            get { return _menuItem ?? (_menuItem = new MenuItem { MenuItemID = Guid.NewGuid() }); }
            set
            {
                _menuItem = value;
                // Routed through MenuItemDesc so the loaded description is trimmed and the spaces
                // flag is updated.
                MenuItemDesc = _menuItem.MenuItemDesc;
            }
        }
        public IEnumerable ItemsSource { get; set; }

        #endregion

        #region Commands

        #region AcceptCommand

        public override void OnAcceptCommandExecuted()
        {
            // The cast relies on OnCanExecuteCommand having required a selection whenever
            // IsInheriting is set; without inheriting, the base id is cleared to null.
            MenuItem.BaseMenuItemId = (IsInheriting) ? ((MenuItemUIModel)SelectedItem).MenuItemID : default(Guid?);
            MenuItem.MenuItemDesc = MenuItemDesc;

            base.OnAcceptCommandExecuted();
        }

        public override bool OnCanExecuteCommand(object obj)
        {
            if (obj.ToString() == "AcceptCommand")
            {
                return (!string.IsNullOrEmpty(MenuItem.MenuItemDesc) && (!IsInheriting ||
                    SelectedItem != null)) && !isOnlySpaces; 
            }
            return base.OnCanExecuteCommand(obj);
        }
        #endregion

  
        #endregion


        private bool CheckDescriptionText(string menuItemDesc)
        {
            var aux = menuItemDesc;
            var length = menuItemDesc.Length;
            var pos = 0;
            // Only the space character is skipped; tabs and other whitespace count as text.
            while (pos < length && aux[pos].Equals(' '))
                pos++;
            if (pos == length)
                return isOnlySpaces = true;
            MenuItem.MenuItemDesc = aux.Substring(pos);
            return isOnlySpaces = false;
        }

    }
}
