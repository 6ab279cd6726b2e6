/*
 * Backs a dialog for deleting a menu item: the constructors create or accept the window, keep the
 * item being deleted and optionally fill MenuItemUIModelList, from which SelectedMenuItemUIModel
 * returns the entry at SelectedIndex.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using Manager.Properties;
using Manager.UIModels;

namespace Manager.ViewModels
{
    /// <summary>
    /// ViewModel for the CompleteMenuDeleteDialogView
    /// </summary>
    public class CompleteMenuDeleteDialogViewModel : DialogViewModelBase
    {
        /// <summary>
        /// viewType must derive from Window and have a public parameterless constructor; this
        /// overload always loads the list.
        /// </summary>
        public CompleteMenuDeleteDialogViewModel(Type viewType, MenuItemUIModel model)
            : this((Window)Activator.CreateInstance(viewType), model, true)
        {
        }

        public CompleteMenuDeleteDialogViewModel(Type viewType, MenuItemUIModel model, bool loadModelList)
            : this((Window)Activator.CreateInstance(viewType), model, loadModelList)
        {
        }

        ///<summary>
        ///Creates a new instance of the CompleteMenuDeleteDialogViewModel class.
        ///</summary>
        public CompleteMenuDeleteDialogViewModel(Window view, MenuItemUIModel model, bool loadModelList) : base(view)
        {
            CloseOnSelect = true;
            MenuItemUIModel = model;
            
            if (loadModelList)
            {
                // Filled from MenuDesignHelper.GetExcludedList for the model's runtime type; each
                // returned element must be a MenuItemUIModel or the cast throws.
                MenuItemUIModelList = MenuDesignHelper.GetExcludedList(model.GetType(), MenuItemUIModel).Cast<MenuItemUIModel>().ToList();
            }
        }

        public int SelectedIndex { get; set; }

        public string Text
        {
            get
            {
                return LocalisationProvider.GetLocalisedMessage(MessageResources.SelectAlternateOnDelete);
            }
        }

        public MenuItemUIModel MenuItemUIModel { get; private set; }

        public IList<MenuItemUIModel> MenuItemUIModelList { get; set; }

        public MenuItemUIModel SelectedMenuItemUIModel
        {
            // Needs MenuItemUIModelList loaded or assigned and SelectedIndex within its bounds,
            // otherwise the lookup throws.
            get { return MenuItemUIModelList[SelectedIndex]; }
        }
    }
}
