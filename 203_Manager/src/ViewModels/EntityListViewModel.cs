using System;
using System.Collections.Generic;
using System.Windows;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.ViewModels
{
    /// <summary>
    /// The dialog that picks an entity from a list (EntityListView), as the alert designer opens
    /// it: accepting it closes it with the entity chosen.
    /// </summary>
    public class EntityListViewModel : DialogViewModelBase
    {
        private Entity _selectedItem;

        public EntityListViewModel(Type viewType) : this((Window)Activator.CreateInstance(viewType))
        {
        }

        public EntityListViewModel(Window view) : base(view)
        {
            CloseOnSelect = true;
        }

        public List<Entity> ItemsSource { get; set; }

        public Entity SelectedItem
        {
            get { return _selectedItem; }
            set
            {
                _selectedItem = value;
                OnPropertyChanged(() => SelectedItem);
            }
        }
    }
}
