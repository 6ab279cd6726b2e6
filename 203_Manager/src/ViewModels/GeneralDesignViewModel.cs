/*
 * Lists stored grid layouts for browsing, filtering, deleting and translating, and pairs the
 * selected one with a DesignViewModel that edits its parsed layout. Each selection change builds a
 * new DesignViewModel from the selected item's Layout text. Before the old editor is dropped, its
 * serialized layout is written back into the selected item if the editor still belongs to that
 * item and the text has changed. Saving copies the current editor's layout into the item before
 * the base save runs. Adding is disabled, and translations are loaded lazily per layout, with
 * blank entries for missing languages.
 */
using Manager.Models;
using Manager.Properties;
using Manager.UIModels;
using Cyrinex.Expertis;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Xml.Serialization;

namespace Manager.ViewModels
{
    public class GeneralDesignViewModel : FilterableWorkspaceViewModel
    {
        #region Private Fields

        /// <summary>
        /// The editor for the selected design's layout, replaced on every selection change.
        /// </summary>
        private DesignViewModel _detailController;

        #endregion

        #region Public Properties

        public GeneralDesignUIModel SelectedDesign
        {
            get { return SelectedItem as GeneralDesignUIModel; }
            set { SelectedItem = value; }
        }



        #endregion

        #region Constructors

        public GeneralDesignViewModel()
        {
            LoadDataList();
        }

        #endregion

        #region Public Properties

        public string Grid
        {
            get
            {
                if (SelectedDesign == null)
                {
                    return string.Empty;
                }

                return SelectedDesign.Grid;
            }
            set
            {
                if (SelectedDesign != null)
                {
                    SelectedDesign.Grid = value;
                }
            }
        }

        public string LayoutName
        {
            get
            {
                if (SelectedDesign == null)
                {
                    return string.Empty;
                }

                return SelectedDesign.LayoutName;
            }
            set
            {
                if (SelectedDesign != null)
                {
                    SelectedDesign.LayoutName = value;
                }
            }
        }

        public string ProgramDisplay
        {
            get
            {
                if (SelectedDesign == null)
                {
                    return string.Empty;
                }

                return SelectedDesign.ProgramDisplay;
            }
        }

        /// <summary>
        /// The setter first copies the outgoing editor's edits back into SelectedDesign, then swaps
        /// in the new editor.
        /// </summary>
        public DesignViewModel DetailController
        {
            get { return _detailController; }
            set
            {
                CheckDetailControllerChange();
                _detailController = value;
                OnPropertyChanged(() => DetailController);
            }
        }

        #endregion

        #region Protected

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(TextResources.GeneralLayout);
        }

        /// <summary>
        /// Wraps each ManagerLayout in a GeneralDesignUIModel and sorts by Name before building the
        /// view.
        /// </summary>
        protected override void LoadDataList()
        {
            IEnumerable<GeneralDesignUIModel> views = ModelRepository.GetList<ManagerLayout>().
                                                        Select(layout => new GeneralDesignUIModel(layout)).
                                                        OrderBy(item => item.Name);
            DataList = new System.Windows.Data.ListCollectionView(views.ToList());
        }

        /// <summary>
        /// The write-back runs at this hook as well as in the DetailController setter. It only
        /// copies when the editor's LayoutID equals SelectedDesign's, so once SelectedDesign points
        /// at the new item, the setter's call finds different IDs and returns.
        /// </summary>
        protected override void OnSelectedItemChanging()
        {
            base.OnSelectedItemChanging();
            CheckDetailControllerChange();
        }

        /// <summary>
        /// Re-announces the wrapper properties and builds a fresh editor for the new selection.
        /// </summary>
        protected override void OnSelectedItemChanged()
        {
            base.OnSelectedItemChanged();

            OnPropertyChanged(() => Grid);
            OnPropertyChanged(() => LayoutName);
            OnPropertyChanged(() => ProgramDisplay);
            LoadDetailController();
        }

        /// <summary>
        /// Builds the filter over Grid, ProgramDisplay and LayoutName of GeneralDesignUIModel.
        /// </summary>
        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();
            List<string> lstFilterableProperties = GetFilterableProperties();
            Filter = FilterMachine.CompileFilterLambda(typeof(GeneralDesignUIModel), lstFilterableProperties);
        }

        protected override List<string> GetFilterableProperties()
        {
            return new List<string>
            {
                "Grid",
                "ProgramDisplay",
                "LayoutName"
            };
        }

        /// <summary>
        /// Asks for confirmation, then removes the item from the view and deletes its data through
        /// the repository. A No answer or a null DataList leaves everything as it was.
        /// </summary>
        protected override void DeleteCurrentSelectedItem()
        {
            UIModelBase current = (SelectedItem as UIModelBase);

            if (current == null)
            {
                return;
            }
            // The dialog caption text is built by appending the item name to the localised text.
            if (DataList != null &&
                       MessageBox.Show(LocalisationProvider.GetLocalisedMessage(MessageResources.ConfirmDeleteElement), LocalisationProvider.GetLocalisedText(TextResources.Delete) + " " + current.Name, MessageBoxButton.YesNo) == MessageBoxResult.Yes)
            {
                DataList.Remove(current);
                ModelRepository.DeleteModel(current.Data);
                AppManager.NotifyDataChanged();
                // The loaded translations belonged to the deleted layout, so they are cleared.
                if (Translations != null)
                {
                    Translations.Clear();
                }
            }
        }

        /// <summary>
        /// The editor holds the live edits, so its serialized layout is copied into the item first.
        /// Without this, the base save would store the item's Layout text as last written back,
        /// without the editor's current changes.
        /// </summary>
        public override void ExecuteSaveCommand()
        {
            if (SelectedDesign != null && DetailController != null)
            {
                SelectedDesign.Layout = DetailController.GetSerializedLayout();
            }

            base.ExecuteSaveCommand();
        }

        /// <summary>
        /// Layouts can't be created from this view; only existing ones are edited or deleted.
        /// </summary>
        public override bool CanExecuteAddCommand()
        {
            return false;
        }
        #endregion

        #region Private

        /// <summary>
        /// Copies the editor's layout into SelectedDesign only when all of these hold: there is a
        /// selection, there is an editor, the editor is bound to a UI model, and that model has the
        /// same LayoutID. The text is written only if it differs from what the item holds. An
        /// editor created without a UI model, for an empty layout, never writes back.
        /// </summary>
        private void CheckDetailControllerChange()
        {
            if (SelectedDesign == null)
            {
                return;
            }

            if (DetailController == null)
            {
                return;
            }

            if (DetailController.DesignUiModel == null)
            {
                return;
            }

            if (DetailController.DesignUiModel.LayoutID != SelectedDesign.LayoutID)
            {
                return;
            }

            string serializedLayout = DetailController.GetSerializedLayout();

            if (serializedLayout != SelectedDesign.Layout)
            {
                SelectedDesign.Layout = DetailController.GetSerializedLayout();
            }
        }

        /// <summary>
        /// Missing or empty layout text gets an editor over a new empty GridLayout. Otherwise the
        /// text is parsed, and bad XML gives an editor whose model is null.
        /// </summary>
        private void LoadDetailController(GeneralDesignUIModel value)
        {
            if (value == null || string.IsNullOrEmpty(value.Layout))
            {
                DetailController = new DesignViewModel();
                return;
            }

            DetailController = new DesignViewModel(value);
        }

        private void LoadDetailController()
        {
            if (SelectedDesign != null)
            {
                LoadDetailController(SelectedDesign);
                return;
            }

            LoadDetailController(null);
        }
        /// <summary>
        /// Only the tab tagged with GeneralDesignTranslationUIModel loads translations. Nothing
        /// happens without a selection or a selected tab.
        /// </summary>
        protected override void LazyLoadInternal()
        {
            if (SelectedDesign == null)
            {
                return;
            }

            if (SelectedTabItem == null)
            {
                return;
            }

            Type tag = (SelectedTabItem.Tag as Type);
            if (tag == typeof(GeneralDesignTranslationUIModel))
            {
                UpdateTranslations();
            }
        }

        /// <summary>
        /// Follows the enum translation pattern, keyed by LayoutID. Stored rows are wrapped, each
        /// language without one gets a blank entry, and the merged list is sorted by
        /// LanguageDisplay. For example, two stored rows and five languages give two filled and
        /// three blank entries.
        /// </summary>
        public virtual void UpdateTranslations()
        {
            if (SelectedDesign == null)
            {
                return;
            }

            IEnumerable<ManagerLayoutTraslation> translations = ModelRepository.GetList<ManagerLayoutTraslation>(
                                                            mlt => mlt.IDLayout.Equals(SelectedDesign.LayoutID));

            IEnumerable<GeneralDesignTranslationUIModel> designTranslations = translations.
                                                            Select(itemTrans => new GeneralDesignTranslationUIModel(itemTrans));

            IEnumerable<Language> languages = ModelRepository.GetList<Language>(
                                                language => !translations.Any(translation =>
                                                         translation.IDIdioma == language.IDIdioma));

            IEnumerable<GeneralDesignTranslationUIModel> EmtyDesignTranslations = FillTranslations(SelectedDesign.LayoutID, languages);

            var fulDesignTranslations = designTranslations.Concat(EmtyDesignTranslations).OrderBy(item => item.LanguageDisplay);
            Translations = new System.Collections.ObjectModel.ObservableCollection<TranslationUIModel>(fulDesignTranslations.Cast<TranslationUIModel>());
        }

        /// <summary>
        /// Lazy iterator yielding one blank translation per language for the given layout ID,
        /// created only as the result is enumerated.
        /// </summary>
        private IEnumerable<GeneralDesignTranslationUIModel> FillTranslations(Guid actionId, IEnumerable<Language> langList)
        {
            foreach (var lang in langList)
            {
                yield return new GeneralDesignTranslationUIModel(lang.IDIdioma, actionId);
            }
        }
        #endregion
    }
}
