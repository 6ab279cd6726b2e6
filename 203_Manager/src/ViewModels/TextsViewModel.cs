/*
 * Shows the texts as a filterable, selectable workspace and, for the selected text, translation
 * entries for the existing languages. Loading wraps each Text in a TextUIModel sorted by
 * DesignText and attaches the translation for the session's language through a Guid-keyed lookup.
 * Selecting an item rebuilds the translation list from stored translations plus blank entries for
 * languages that lack one. Delete removes a text's translations before the text itself, and save
 * first drops translations with an empty value and stamps the dictionary version when translations
 * were added or modified.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Data;
using Manager.Models;
using Manager.Properties;
using Manager.UIModels;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.UI;

namespace Manager.ViewModels
{
    internal class TextsViewModel : FilterableWorkspaceViewModel
    {
        public TextUIModel SelectedText
        {
            get { return SelectedItem as TextUIModel; }
            set { SelectedItem = value; }
        }

        /// <summary>
        /// Loads the list at construction, so DataList and the first selection exist as soon as the
        /// view model does.
        /// </summary>
        public TextsViewModel()
        {
            LoadDataList();
        }

        #region Private class IndexedList

        /// <summary>
        /// Dictionary keyed by a value computed from each item by the indexer function, so callers
        /// add and remove items themselves rather than by key; a second item yielding the same key
        /// makes Add throw ArgumentException.
        /// </summary>
        private class IndexedList<T, TIndex> : Dictionary<TIndex, T>
            where T : class
        {
            private Func<T, TIndex> _indexer;

            public IndexedList(Func<T, TIndex> indexer)
            {
                this._indexer = indexer;
            }

            public IndexedList(Func<T, TIndex> indexer, IEnumerable<T> list)
                : this(indexer)
            {
                foreach (T row in list)
                {
                    this.Add(row);
                }
            }

            public void Add(T data)
            {
                this.Add(this._indexer(data), data);
            }

            public void Remove(T data)
            {
                this.Remove(this._indexer(data));

            }

            /// <summary>
            /// Hides the base indexer: a missing key returns null instead of throwing
            /// KeyNotFoundException, which T : class makes possible.
            /// </summary>
            public T this[TIndex index]
            {
                get
                {
                    T result = null;
                    this.TryGetValue(index, out result);
                    return result;
                }

            }
        }

        #endregion

        #region FilterableWorkspaceViewModel overrides

        protected override void LoadDataList()
        {
            List<TextUIModel> textList = (from text in ModelRepository.GetList<Text>()
                                          select new TextUIModel(text))
                                         .OrderBy(item => item.DesignText)
                                         .ToList();

            Guid currentLanguageId = ExpertisApp.Token.LanguageId;
            // Only translations in the session's current language are loaded, keyed by IDText, so
            // each text can find its own in one lookup.
            IndexedList<TextTraslation, Guid> indexedCurentLanguageTranslations
                                 = new IndexedList<TextTraslation, Guid>(tt => tt.IDText
                                                                       , ModelRepository.GetList<TextTraslation>(t => t.IDIdioma == currentLanguageId));

            // Texts with no translation in the current language get a null CurrentTranslation
            // through the indexer above.
            textList.ForEach(t => t.CurrentTranslation = indexedCurentLanguageTranslations[t.IDText]);

            this.DataList = new ListCollectionView(textList);
            // A new ListCollectionView places its current item on the first entry, which becomes
            // the selection; an empty list clears it.
            if (this.DataList.Count > 0)
            {
                this.SelectedText = (TextUIModel)this.DataList.CurrentItem;
            }
            else
            {
                this.SelectedText = null;
            }
        }

        protected override void OnSelectedItemChanged()
        {
            base.OnSelectedItemChanged();
            // When the selection is cleared, Translations is left as it was rather than emptied.
            if (SelectedItem != null)
            {
                this.UpdateTranslations();
            }

        }

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            this.Header = LocalisationProvider.GetLocalisedText(TextResources.Texts);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();
            List<string> props = GetFilterableProperties();
            // The filter is compiled over the properties returned by GetFilterableProperties, here
            // DesignText and Translation.
            this.Filter = FilterMachine.CompileFilterLambda(typeof(TextUIModel), props);

        }

        /// <summary>
        /// Translations are deleted before the text they belong to, then the text leaves the view
        /// and the current search filter is reapplied so the visible list matches.
        /// </summary>
        private void DeleteTranslations()
        {

            List<TextTraslation> list = ModelRepository.GetList<TextTraslation>(txt => txt.IDText.Equals(this.SelectedText.IDText)).ToList();
            foreach (var item in list)
            {
                ModelRepository.DeleteModel(item);
            }

            ModelRepository.DeleteModel(this.SelectedText.Data);

            this.DataList.Remove(SelectedText);

            AppManager.NotifyDataChanged();
            this.ApplyFilter(this.FilterContent.SearchText);
        }

        protected override List<string> GetFilterableProperties()
        {
            return (new List<string>() { "DesignText", "Translation" });
        }

        public override void ExecuteDeleteCommand()
        {
            if (this.SelectedText == null) return;
            // The confirmation title is the localised word for delete followed by the text's Name;
            // only a Yes answer deletes.
            if (this.DataList != null &&
                System.Windows.MessageBox.Show(LocalisationProvider.GetLocalisedMessage(MessageResources.ConfirmDeleteElement),
                                LocalisationProvider.GetLocalisedText(TextResources.Delete) + " " + SelectedText.Name,
                                System.Windows.MessageBoxButton.YesNo) == System.Windows.MessageBoxResult.Yes)
            {
                this.DeleteTranslations();
                // Clearing the selection after deletion stops the deleted item from staying
                // selected.
                this.SelectedText = null;
            }
        }

        public override void ExecuteSaveCommand()
        {
            //Firstly remove texttranslations without value
            List<TextTraslation> nullTranslations = ModelRepository.GetList<TextTraslation>().Where(item => string.IsNullOrEmpty(item.Traduccion)).ToList();
            foreach (TextTraslation nullTranslation in nullTranslations)
            {
                ModelRepository.DeleteModel(nullTranslation);
            }

            //If there are changes it increase application dictionary version
            if (ModelRepository.GetList<TextTraslation>(tt => tt.State == Cyrinex.Expertis.Engine.DataObjects.DataObjectState.Modified || tt.State == Cyrinex.Expertis.Engine.DataObjects.DataObjectState.Added).Count() > 0)
            {
                // Only the first Application record is stamped; DateTime.Today carries today's
                // date with a zero time part.
                Application applicationParams = ModelRepository.GetList<Application>().FirstOrDefault();
                if (applicationParams != null)
                {
                    applicationParams.DictionaryVersion = DateTime.Today;
                }
            }

            base.ExecuteSaveAllCommand();
            base.ExecuteSaveCommand();
        }


        /// <summary>
        /// The cast relies on DataList wrapping the List&lt;TextUIModel&gt; built in LoadDataList;
        /// the new item is added there, selected, the filter reapplied and the cursor moved to the
        /// last entry.
        /// </summary>
        protected override void AddNewEntityBase()
        {
            Text textModel = ModelRepository.GetNewModel<Text>();
            TextUIModel textUIModel = new TextUIModel(textModel);
            textUIModel.InitialiseNewData();
            ((List<TextUIModel>)this.DataList.SourceCollection).Add(textUIModel);
            this.SelectedText = textUIModel;

            this.ApplyFilter(this.Filter.FilterText);
            DataList.MoveCurrentToLast();

            NotifyDataChanged();
        }

        public override bool CanExecuteAddCommand()
        {
            // Adding is allowed only while the current state is valid.
            return this.IsValid;
        }

        public override bool CanExecuteDeleteCommand()
        {
            return this.SelectedText != null;
        }
        #endregion

        /// <summary>
        /// Builds one entry per stored translation of the selected text whose language still
        /// exists, plus a blank entry for each language with none, then orders them all by
        /// LanguageDisplay.
        /// </summary>
        public virtual void UpdateTranslations()
        {
            if (this.SelectedText == null) return;

            IEnumerable<Language> existingLanguages = ModelRepository.GetList<Language>();

            IEnumerable<TextTraslation> tempTranslations = ModelRepository.GetList<TextTraslation>
                (
                    txt => txt.IDText.Equals(this.SelectedText.IDText) && existingLanguages.Any(lng => lng.IDIdioma.Equals(txt.IDIdioma))
                ).AsEnumerable();

            IEnumerable<TextTranslationUIModel> fillTranslations
                = tempTranslations.Select(itemTrans => new TextTranslationUIModel(itemTrans, this));

            var langsWithouthTranslation = ModelRepository.GetList<Language>(
                    language => !tempTranslations.Any(translation => translation.IDIdioma == language.IDIdioma)
                );

            var fillTranslationsFalta = FillTranslations(this.SelectedText.IDText, langsWithouthTranslation);

            this.Translations
                    = new ObservableCollection<TranslationUIModel>(
                        (from item in fillTranslations.Concat(fillTranslationsFalta)
                         select item).OrderBy(it => it.LanguageDisplay)
                     );


        }

        /// <summary>
        /// Lazy iterator: each blank TextTranslationUIModel is created only when the sequence is
        /// enumerated, here when the ObservableCollection is built.
        /// </summary>
        private IEnumerable<TextTranslationUIModel> FillTranslations(Guid textId, IEnumerable<Language> langList)
        {

            foreach (var item in langList)
            {
                yield return new TextTranslationUIModel(item.IDIdioma, textId, this);
            }

        }

        /// <summary>
        /// Requires a selected text; it only asks that text to refresh its UI.
        /// </summary>
        internal void UpdateSelectedTranslation()
        {
            this.SelectedText.UpdateUI();
        }

    }

}
