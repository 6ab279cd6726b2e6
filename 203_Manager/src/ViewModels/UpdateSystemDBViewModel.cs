/*
 * Dialog that lets the user pick a database and runs a system database update on it through
 * ManagerService. Accept checks for a selection, shows the wait cursor and disables the button
 * during the update, drops the Table list held by ModelRepository, and reports success or shows
 * the exception. The button is re-enabled and the base accept handling runs after both success and
 * failure, but not when nothing was selected. The database list is fetched from the service again
 * on every read of ItemsSource.
 */
using System;
using Manager.Models;
using Manager.Properties;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.UI;
using System.Windows;
using System.Windows.Input;
using System.Collections.Generic;
using System.Windows.Controls;

namespace Manager.ViewModels
{
    public class UpdateSystemDBViewModel : DialogViewModelBase
    {
        private List<DataBase> _itemsSource;
        private DataBase _selectedItem;
        private Cursor _cursorType;
        private bool _enableButton;

        /// <summary>
        /// The type must be a Window with a public parameterless constructor, since Activator
        /// creates the view from it.
        /// </summary>
        public UpdateSystemDBViewModel(Type viewType)
            : this((Window)Activator.CreateInstance(viewType))
        { }

        public UpdateSystemDBViewModel(Window view)
            : base(view)
        {
            this.CloseOnSelect = true;
            this.EnableButton = true;
        }


        public override void OnAcceptCommandExecuted()
        {
            try
            {
                // With no selection the method returns here, before EnableButton and
                // base.OnAcceptCommandExecuted are reached.
                if (this.SelectedItem == null)
                {
                    //If none database is selected, error 
                    MessageBox.Show(LocalisationProvider.GetLocalisedMessage(MessageResources.UnableExecuteProcessSelectDatabaseToUpdate),
                        LocalisationProvider.GetLocalisedText(TextResources.UpdateProcess), MessageBoxButton.OK, MessageBoxImage.Exclamation);
                    return;
                }

                CursorType = Cursors.Wait;
                EnableButton = false;
                ManagerService manager = new ManagerService();
                manager.UpdateSystemDataBase((this.SelectedItem.BaseDatos));


                // The Table list cached in ModelRepository is removed after the update.
                ModelRepository.RemoveList<Table>();
                CursorType = Cursors.Arrow;
                MessageBox.Show(LocalisationProvider.GetLocalisedMessage(MessageResources.SystemDatabaseUpdated),
                    LocalisationProvider.GetLocalisedText(TextResources.UpdateProcess), MessageBoxButton.OK, MessageBoxImage.Information);

            }
            catch (Exception e)
            {
                // The cursor is restored here too, so a failed update does not leave the wait
                // cursor showing.
                CursorType = Cursors.Arrow;
                ExceptionViewer.Show(e, LocalisationProvider.GetLocalisedText(TextResources.SystemDatabaseUpdateError));
            }
            EnableButton = true;
            base.OnAcceptCommandExecuted();

        }

        private static List<DataBase> GetDataBaseItems()
        {
            ManagerService manager = new ManagerService();
            // The as cast yields null if the service returns anything other than a List<DataBase>.
            return manager.GetSystemList(typeof(DataBase)) as List<DataBase>;
        }


        #region Propiedades

        public List<DataBase> ItemsSource
        {
            get
            {
                // Every read calls the service anew; the field only keeps the latest result.
                this._itemsSource = UpdateSystemDBViewModel.GetDataBaseItems();
                return this._itemsSource;
            }
        }

        public DataBase SelectedItem
        {
            get { return _selectedItem; }
            set
            {
                this._selectedItem = value;
                this.OnPropertyChanged("SelectedItem");
            }
        }

        public Cursor CursorType
        {
            get { return this._cursorType; }
            set
            {
                this._cursorType = value;
                this.OnPropertyChanged("CursorType");
            }
        }

        public bool EnableButton
        {
            get { return this._enableButton; }
            set
            {
                this._enableButton = value;
                this.OnPropertyChanged("EnableButton");
            }
        }

        #endregion

    }

}
