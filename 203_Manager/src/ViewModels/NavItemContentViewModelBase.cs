using System;
using System.Collections.Generic;

using Manager.Models;

namespace Manager.ViewModels
{
    /// <summary>
    /// Base for the content shown under a navigation item. Subclasses override Reload to refresh
    /// their data.
    /// </summary>
    public class NavItemContentViewModelBase : ViewModelBase
    {
        private List<WorkspaceItemModel> _menuItems;

        public virtual void Reload()
        {
        }

        /// <summary>
        /// Items to be displayed in the main listbox.
        /// </summary>
        public List<WorkspaceItemModel> MenuItems
        {
            get
            {
                return _menuItems;
            }
            set
            {
                // object.Equals compares lists by reference, so assigning the same list instance
                // raises no notification even if its contents changed.
                if (object.Equals(_menuItems, value))
                {
                    return;
                }

                _menuItems = value;
                OnPropertyChanged("MenuItems");
            }
        }

        /// <summary>
        /// Type of the new model to be added to the main listbox.
        /// </summary>
        public Type DefaultModelType { get; set; }
    }
}
