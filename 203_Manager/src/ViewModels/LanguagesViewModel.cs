/*
 * Shows languages from the model repository as LanguageUIModel items sorted by name in a
 * ListCollectionView, exposes the selected language's LanguageName for editing and filters on that
 * one property. Deleting opens a dependencies dialog that offers the other listed languages as
 * replacements. After confirmation the language is deleted and removed from the list. If a
 * replacement was picked, each User whose IDIdioma pointed at the deleted language is moved to it
 * before the application is notified. Delete is disabled while only one language is listed.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Data;

using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.UI;

using Manager.Models;
using Manager.UIModels;
using Manager.ViewModels.Dialogs;
using Manager.Views.userControls.dialogs;
using Manager.Properties;

using TextResources = Manager.Properties.TextResources;

namespace Manager.ViewModels
{
    public class LanguagesViewModel : FilterableWorkspaceViewModel
    {
        public LanguageUIModel SelectedLanguage
        {
            get { return (SelectedItem as LanguageUIModel); }
            set
            {
                SelectedItem = value;
            }
        }

        public LanguagesViewModel()
            : base()
        {

            LoadDataList();
        }

        protected override void LoadDataList()
        {
            // The view wraps this List directly, so AddNewEntityBase can later append to it
            // through DataList.SourceCollection.
            List<LanguageUIModel> languages = ModelRepository.GetList<Language>()
                .Select(language => new LanguageUIModel(language))
                .OrderBy(item => item.Name)
                .ToList();

            DataList = new ListCollectionView(languages);


        }

        protected override void OnSelectedItemChanged()
        {
            base.OnSelectedItemChanged();

            // LanguageName reads from whatever item is selected, so it is raised again on every
            // selection change for bound editors to refresh.
            OnPropertyChanged(() => LanguageName);

        }
        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(TextResources.Languages);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();

            List<string> properties = GetFilterableProperties();
            // The filter is compiled from the string property names returned by
            // GetFilterableProperties, read against LanguageUIModel.
            Filter = FilterMachine.CompileFilterLambda(typeof(LanguageUIModel), properties);

        }

        protected override List<string> GetFilterableProperties()
        {
            List<string> filterProperties = new List<string>()
                                                { "LanguageName" };

            return filterProperties;
        }



        public string LanguageName
        {
            get
            {
                // With nothing selected the getter gives an empty string and the setter drops the
                // value.
                if (SelectedLanguage != null)
                    return SelectedLanguage.LanguageName;
                else
                    return string.Empty;
            }
            set
            {
                if (SelectedLanguage != null)
                    SelectedLanguage.LanguageName = value;
            }
        }

        public override bool CanExecuteDeleteCommand()
        {
            bool canDelete = base.CanExecuteDeleteCommand();

            // DataList.Count counts the items the view currently shows. An active filter that
            // leaves a single visible item therefore disables delete too.
            canDelete = canDelete && DataList.Count > 1;

            return canDelete;

        }

        protected override void DeleteCurrentSelectedItem()
        {
            // Replacement candidates are the languages in the view other than the one being
            // deleted, so a filter also narrows what the dialog offers.
            IEnumerable<LanguageUIModel> replacementLanguages =
                  DataList.Cast<LanguageUIModel>().Where(item => item.LanguageID != SelectedLanguage.LanguageID);


            List<UIModelBase> replacementUIModels =
                replacementLanguages.Cast<UIModelBase>().ToList();

            DeleteWithDependenciesConfirmationViewModel dependenciesConfirmationViewModel =
                        new DeleteWithDependenciesConfirmationViewModel(typeof(DeleteWithDependenciesConfirmationView),
                                                                        SelectedLanguage, false)
                        {
                            Title = LocalisationProvider.GetLocalisedText(Manager.Properties.TextResources.DeleteMenu),
                            UIModelList = replacementUIModels
                        };

            dependenciesConfirmationViewModel.ShowDialog();

            // A false or a null result, meaning the dialog was closed without confirming, returns
            // before anything is deleted.
            if (dependenciesConfirmationViewModel.DialogResult == false ||
                dependenciesConfirmationViewModel.DialogResult == null)
                return;

            // The ID is captured first because the selected item is removed from the view just
            // below, after which SelectedLanguage can no longer be relied on.
            Guid languageToDelete = SelectedLanguage.LanguageID;
            ModelRepository.DeleteModel(SelectedLanguage.Data);
            DataList.Remove(SelectedLanguage);

            // A confirmed deletion without a chosen replacement still deletes the language, but
            // users keep their old IDIdioma, and the return skips the NotifyDataChanged call at
            // the end.
            LanguageUIModel replacementLanguage = dependenciesConfirmationViewModel.SelectedUIModel as LanguageUIModel;
            if (replacementLanguage == null)
                return;

            // Example: if three users have IDIdioma equal to the deleted ID and the replacement is
            // another language, all three get that language's LanguageID in the loop below.
            IEnumerable<User> usersUsed = ModelRepository.GetList<User>(lg => lg.IDIdioma.Equals(languageToDelete));

            foreach (User user in usersUsed)
            {

                user.IDIdioma = replacementLanguage.LanguageID;

            }

            AppManager.NotifyDataChanged();
        }


        protected override void AddNewEntityBase()
        {
            LanguageUIModel language = new LanguageUIModel();
            language.InitialiseNewData();

            ((IList<LanguageUIModel>)(DataList.SourceCollection)).Add(language);
           
            // The new item is selected before the filter is reapplied with the current filter text
            // and the view's current position is moved to the last item.
            SelectedLanguage = language;
            ApplyFilter(Filter.FilterText);
            DataList.MoveCurrentToLast();

            NotifyDataChanged();

        }

        #region IDataErrorInfo Members

        public override string ValidateProperty(string propertyName)
        {
            // Each call starts with no error. A null propertyName checks the whole item, and both
            // null and "LanguageName" reject an empty name.
            ValidationError = null;

            if (ValidationError == null)
            {
                if (propertyName == null || propertyName == "LanguageName")
                {
                    if (string.IsNullOrEmpty(LanguageName))
                    {
                        ValidationError = LocalisationProvider.GetLocalisedText(TextResources.DescriptionIsCompulsory);
                    }
                }
            }

            return ValidationError;
        }

        #endregion
    }
}
