/*
 * Lists messages in the current user's language, taken from ExpertisApp.UserLanguageID, as
 * MessageTranslationUIModel items filtered by their Translation text. Selecting a message builds
 * Translations from the stored rows for that IDMessage plus a blank entry for each language with
 * no row, sorted by LanguageDisplay. The entry in the user's language is subscribed to, so edits
 * to it are copied back to the selected list item. Adding is disabled, and deleting needs a
 * selection and rebuilds the translations afterwards.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows.Data;

using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.UI;

using Manager.Models;
using Manager.UIModels;
using Manager.Properties;

using TextResources = Manager.Properties.TextResources;

namespace Manager.ViewModels
{
    public class MessagesViewModel : FilterableWorkspaceViewModel
    {
        /// <summary>
        /// Holds the highest IDMessage among the loaded messages and stays 0 when none are loaded.
        /// </summary>
        private int _maxId = 0;
        private MessageTranslationUIModel _userLanguageTranslation;

        public MessageTranslationUIModel SelectedMessage
        {
            get { return (SelectedItem as MessageTranslationUIModel); }
            set { SelectedItem = value; }
        }


        public MessagesViewModel() : base()
		{
            LoadDataList();
        }


        protected override void LoadDataList()
        {
            List<MessageTranslationUIModel> messages = ModelRepository.GetList<Messages>(msg => msg.IDIdioma == ExpertisApp.UserLanguageID())
                .Select(message => new MessageTranslationUIModel(message))
                .OrderBy(item => item.Name)
                .ToList();

            IEnumerable<int> ids = messages.Select(item => item.Message.IDMessage);
            // Max throws on an empty sequence, so this count check is what keeps an empty message
            // list from throwing.
            if (ids != null && ids.Count() > 0)
            {
                _maxId = ids.Max();
            }

			DataList = new ListCollectionView(messages);
        }

        protected override void OnSelectedItemChanged()
        {
            base.OnSelectedItemChanged();

            // Each selection change rebuilds Translations, or sets it to null when the selection
            // is cleared.
            LoadTranslations();
        }

        protected override void InitialiseHeader()
		{
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(TextResources.Messages);
        }

        protected override void SetFilterMachine()
        {
			base.SetFilterMachine();

            List<string> aFilterableProperties = GetFilterableProperties();
            Filter = FilterMachine.CompileFilterLambda(typeof(MessageTranslationUIModel), aFilterableProperties);
        }

        protected override List<string> GetFilterableProperties()
        {
            return new List<string> {
                "Translation"
            };
        }

        public override bool CanExecuteAddCommand()
        {
            return false;
        }

        public override bool CanExecuteDeleteCommand()
        {
			return SelectedMessage != null;
        }

		public override void ExecuteDeleteCommand()
		{
			base.ExecuteDeleteCommand();
            // The base delete can change the selection, so the translations are rebuilt for
            // whatever is selected afterwards.
            LoadTranslations();
		}

		protected void LoadTranslations()
		{
			if (SelectedMessage == null)
			{
				Translations = null;
				return;
			}

			UpdateTranslations();
		}


        public virtual void UpdateTranslations()
        {
			if (SelectedMessage == null)
				return;

            // Example: if message 12 has rows in two of three languages, these two rows plus one
            // blank entry from FillTranslations give three entries in all.
            IEnumerable<Messages> translations =
                ModelRepository.GetList<Messages>(pt => pt.IDMessage.Equals(SelectedMessage.Message.IDMessage));

            IEnumerable<MessageTranslationUIModel> messageTranslations = translations.Select(itemTrans => new MessageTranslationUIModel(itemTrans));

            // Picks the languages that have no stored row for this message, so each language
            // appears exactly once in the merged list.
            IEnumerable<Language> missingTranslations = ModelRepository.GetList<Language>(language => !translations.Any(translation => translation.IDIdioma == language.IDIdioma));

            IEnumerable<MessageTranslationUIModel> allTranslations =
                FillTranslations(SelectedMessage.Message.IDMessage, missingTranslations);

            var mergedTranslations =
                messageTranslations.Concat(allTranslations).OrderBy(item => item.LanguageDisplay);

            Translations = new ObservableCollection<TranslationUIModel>(mergedTranslations.Cast<TranslationUIModel>());

            // The old handler is detached before a new entry is chosen, so at most one translation
            // writes into SelectedMessage.
            if (_userLanguageTranslation != null)
                _userLanguageTranslation.PropertyChanged -= OnUserLanguageTranslationChanged;

            IEnumerable<TranslationUIModel> userLanguageTranslation =
                (Translations != null) ? Translations.Where(msg => msg.LanguageId == ExpertisApp.UserLanguageID()) : null;

            // If no entry is in the user's language, the field keeps pointing at the previous
            // entry, which is now detached.
            if (userLanguageTranslation != null && userLanguageTranslation.Count() > 0)
            {
                _userLanguageTranslation = userLanguageTranslation.FirstOrDefault() as MessageTranslationUIModel;
                _userLanguageTranslation.PropertyChanged += OnUserLanguageTranslationChanged;
            }


        }

        private IEnumerable<MessageTranslationUIModel> FillTranslations(int msgId, IEnumerable<Language> langList)
        {
            foreach (Language lang in langList)
            {
                // Each yielded entry is a blank translation keyed by the language's IDIdioma and
                // the message ID. Entries are produced only when the merged list is built.
                yield return new MessageTranslationUIModel(lang.IDIdioma, msgId);
            }
        }

        private void OnUserLanguageTranslationChanged(object sender, PropertyChangedEventArgs e)
        {
            // Any property change on the user-language entry copies its Translation to the
            // selected message, so the list row shows the edited text.
            SelectedMessage.Translation = _userLanguageTranslation.Translation;
        }
    }
}
