/*
 * Dialog view model that asks the user to choose an alternate item when deleting a model. It
 * closes on accept or reject and exposes a localised prompt, the model being deleted and a list of
 * candidates. The choice is read back through SelectedUIModel.
 */
using System;
using System.Collections.Generic;
using Manager.Properties;
using Manager.UIModels;

namespace Manager.ViewModels.Dialogs {
    public class DeleteWithDependenciesConfirmationViewModel : DialogViewModelBase {
        #region Constructors

        public DeleteWithDependenciesConfirmationViewModel(Type viewType, UIModelBase model)
            : this((System.Windows.Window)Activator.CreateInstance(viewType), model, true) {
        }

        public DeleteWithDependenciesConfirmationViewModel(Type viewType, UIModelBase model, bool loadModelList)
            : this((System.Windows.Window)Activator.CreateInstance(viewType), model, loadModelList) {
        }
        public DeleteWithDependenciesConfirmationViewModel(System.Windows.Window view, UIModelBase model, bool loadModelList)
            : base(view) {

            // Accept or reject closes the dialog at once with true or false.
            CloseOnSelect = true;
            UIModel = model;

        }

        #endregion
        #region Propiedades

        public int SelectedIndex {
            get;
            set;
        }

        public string Text {
            get {
                // Looked up on each read, with no format arguments.
                return LocalisationProvider.GetLocalisedMessage(MessageResources.SelectAlternateOnDelete, new string[0]);
            }
        }

        public UIModelBase UIModel {
            get;
            private set;
        }

        /// <summary>
        /// This class never fills the list, so callers must set it before SelectedUIModel is read.
        /// </summary>
        public List<UIModelBase> UIModelList {
            get;
            set;
        }

        public UIModelBase SelectedUIModel {
            get {
                // Throws if UIModelList is null or SelectedIndex is outside its range, for example
                // -1 when nothing is selected.
                return this.UIModelList[this.SelectedIndex];
            }
        }

        #endregion
    }
}
