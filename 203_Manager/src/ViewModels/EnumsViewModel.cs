/*
 * Lists enumeration members from the repository for browsing, filtering and editing, and exposes
 * the selected item as name, member and value properties. Selecting an item refreshes those
 * properties and sets IsEnabled to false once the member has any translation. Translations are
 * loaded lazily when the translations tab is selected. Stored rows are then combined with blank
 * placeholders for each language that lacks one. New items are added to the in-memory list and
 * selected, and deletes also clear the loaded translations.
 */
using Manager.Models;
using Manager.Properties;
using Manager.UIModels;
using Cyrinex.Expertis;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows;

namespace Manager.ViewModels
{
    public class EnumsViewModel : FilterableWorkspaceViewModel
    {
        #region Private Fields

        /// <summary>
        /// Backing field for IsEnabled. It is recomputed on each selection change and when a tab
        /// without a Type tag is selected.
        /// </summary>
        private bool _isEnabled;

        #endregion

        #region Public Properties

        /// <summary>
        /// Null when nothing is selected or the selection isn't an EnumUIModel. The Name, Member
        /// and Value wrappers fall back on their defaults in that case.
        /// </summary>
        public EnumUIModel SelectedEnum
        {
            get { return SelectedItem as EnumUIModel; }
            set { SelectedItem = value; }
        }

        #endregion

        #region Constructors

        /// <summary>
        /// Loads the list at once so the view has data as soon as it is created.
        /// </summary>
        public EnumsViewModel()
        {
            LoadDataList();
        }

        #endregion

        #region Public Properties

        public string Name
        {
            get
            {
                if (SelectedEnum != null)
                {
                    return SelectedEnum.EnumName;
                }
                return string.Empty;
            }

            set
            {
                if (SelectedEnum != null)
                {
                    SelectedEnum.EnumName = value;
                }
            }
        }

        public string Member
        {
            get
            {
                if (SelectedEnum != null)
                {
                    return SelectedEnum.EnumMember;
                }
                return string.Empty;
            }

            set
            {
                if (SelectedEnum != null)
                {
                    SelectedEnum.EnumMember = value;
                }
            }
        }

        /// <summary>
        /// Returns -1 when nothing is selected. Writes made with no selection are ignored.
        /// </summary>
        public int Value
        {
            get
            {
                if (SelectedEnum != null)
                {
                    return SelectedEnum.Value;
                }
                return -1;
            }
            set
            {
                if (SelectedEnum != null)
                {
                    SelectedEnum.Value = value;
                }
            }
        }

        /// <summary>
        /// Uses two sources. Before translations are loaded, it asks the repository for any row
        /// matching the enum name and member. Once they are loaded, it looks for an entry whose
        /// text isn't string.Empty, so blank placeholders don't count. For example, loaded texts
        /// "", "", "x" give true, and all blank gives false. A null text counts as available,
        /// because only string.Empty is excluded.
        /// </summary>
        private bool CheckIfAnyTranslationAvailable()
        {
            if (Translations == null && SelectedEnum != null)
            {
                return ModelRepository.GetList<EnumerateTraslation>(et =>
                            et.NombEnum.Equals(SelectedEnum.EnumName) &&
                            et.NombMiembro.Equals(SelectedEnum.EnumMember)).Any();
            }

            // Reached only when nothing is selected and nothing is loaded.
            if (Translations == null)
            {
                return false;
            }

            return Translations.Any(t => t.Translation != string.Empty);
        }

        public bool IsEnabled
        {
            get { return _isEnabled; }
            set
            {
                _isEnabled = value;
                OnPropertyChanged(() => IsEnabled);
            }
        }

        #endregion

        #region Protected

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(TextResources.Enumerators);
        }

        /// <summary>
        /// Wraps every Enumerate in an EnumUIModel and sorts by Name. The backing list is a
        /// List&lt;EnumUIModel&gt;, which AddNewEntityBase relies on when it casts
        /// SourceCollection.
        /// </summary>
        protected override void LoadDataList()
        {

            var views = ModelRepository.GetList<Enumerate>().Select(enumerate => new EnumUIModel(enumerate)).
                                        OrderBy(item => item.Name).ToList();

            DataList = new System.Windows.Data.ListCollectionView(views);
        }

        /// <summary>
        /// Re-announces the wrappers and recomputes IsEnabled. The check uses loaded translations
        /// when present and the repository otherwise.
        /// </summary>
        protected override void OnSelectedItemChanged()
        {
            base.OnSelectedItemChanged();

            OnPropertyChanged(() => Name);
            OnPropertyChanged(() => Member);
            OnPropertyChanged(() => Value);
            IsEnabled = !CheckIfAnyTranslationAvailable();
        }

        /// <summary>
        /// Runs the per-tab load for the selected item. Tabs are told apart by a Type stored in
        /// their Tag.
        /// </summary>
        protected override void LazyLoadInternal()
        {
            if (SelectedEnum == null)
            {
                return;
            }

            if (SelectedTabItem == null)
            {
                return;
            }

            Type tag = (SelectedTabItem.Tag as Type);

            // A tab with no Type tag drops the loaded translations, so the availability check
            // falls back to the repository query.
            if (tag == null)
            {
                Translations = null;
                IsEnabled = !CheckIfAnyTranslationAvailable();
            }

            // Only the translation tab triggers a load; other tagged tabs do nothing here.
            if (tag == typeof(EnumTranslationUIModel))
            {
                UpdateTranslations();
            }

        }

        /// <summary>
        /// Builds the filter over the EnumUIModel properties from GetFilterableProperties, so
        /// filter text matches the enum name or the member.
        /// </summary>
        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();
            List<string> lstFilterableProperties = GetFilterableProperties();
            Filter = FilterMachine.CompileFilterLambda(typeof(EnumUIModel), lstFilterableProperties);
        }

        protected override List<string> GetFilterableProperties()
        {
            return new List<string>
            {
                "EnumName",
                "EnumMember"
            };
        }

        #endregion

        #region Validations

        /// <summary>
        /// A null propertyName validates both fields. Checks run Name first, then Member, and the
        /// first failure wins. For example, with both fields empty and a null name, only the Name
        /// error is returned.
        /// </summary>
        public override string ValidateProperty(string propertyName)
        {
            ValidationError = null;
            if (ValidationError == null)
            {
                if (propertyName == null || propertyName == "Name")
                {
                    if (string.IsNullOrEmpty(Name))
                    {
                        ValidationError = LocalisationProvider.GetLocalisedText(TextResources.EnumNameIsCompulsory);
                    }
                }
            }

            if (ValidationError == null)
            {
                if (propertyName == null || propertyName == "Member")
                {
                    if (string.IsNullOrEmpty(Member))
                    {
                        ValidationError = LocalisationProvider.GetLocalisedText(TextResources.MemberNameIsCompulsory);
                    }
                }
            }

            return ValidationError; ;
        }

        #endregion

        #region Private

        /// <summary>
        /// The new item goes into the list that backs the view and is selected. The current filter
        /// text is then re-applied and the view moved to its last entry before the change is
        /// announced.
        /// </summary>
        protected override void AddNewEntityBase()
        {
            var newEnum = new EnumUIModel();
            newEnum.InitialiseNewData();

            (DataList.SourceCollection as IList<EnumUIModel>).Add(newEnum);
            SelectedEnum = newEnum;

            ApplyFilter(Filter.FilterText);

            DataList.MoveCurrentToLast();

            NotifyDataChanged();
        }

        /// <summary>
        /// After the base delete, loaded translations are emptied so they no longer show the
        /// removed item's rows.
        /// </summary>
        protected override void DeleteCurrentSelectedItem()
        {
            base.DeleteCurrentSelectedItem();
            if (Translations != null)
            {
                Translations.Clear();
            }
        }

        /// <summary>
        /// Builds the full translation list for the selected member. Stored rows become
        /// EnumTranslationUIModels, and each language with no stored row gets an empty one from
        /// FillTranslations. For example, four languages and one stored row give one filled and
        /// three blank entries, sorted by LanguageDisplay.
        /// </summary>
        public virtual void UpdateTranslations()
        {
            if (SelectedEnum == null)
            {
                return;
            }

            IEnumerable<EnumerateTraslation> translations = ModelRepository.GetList<EnumerateTraslation>(
                                                            et => et.NombMiembro.Equals(SelectedEnum.EnumMember) &&
                                                                et.NombEnum.Equals(SelectedEnum.EnumName));

            IEnumerable<EnumTranslationUIModel> uiTranslatiosn = translations.
                                                            Select(itemTrans => new EnumTranslationUIModel(itemTrans));

            IEnumerable<Language> languages = ModelRepository.GetList<Language>(
                                                language => !translations.Any(translation =>
                                                         translation.IDIdioma == language.IDIdioma));

            IEnumerable<EnumTranslationUIModel> EmtyTranslations = FillTranslations(SelectedEnum.EnumName, SelectedEnum.EnumMember, languages);

            var fulTranslations = uiTranslatiosn.Concat(EmtyTranslations).OrderBy(item => item.LanguageDisplay);
            Translations = new System.Collections.ObjectModel.ObservableCollection<TranslationUIModel>(fulTranslations.Cast<TranslationUIModel>());
        }

        /// <summary>
        /// Lazy iterator yielding one blank translation per language for the given enum name and
        /// member. It only runs when the result is enumerated.
        /// </summary>
        private IEnumerable<EnumTranslationUIModel> FillTranslations(string enumName, string enumMember, IEnumerable<Language> langList)
        {
            foreach (var lang in langList)
            {
                yield return new EnumTranslationUIModel(lang.IDIdioma, enumName, enumMember);
            }
        }
        #endregion
    }
}
