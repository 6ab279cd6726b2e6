/*
 * Edits the translated text of one action in one language, and can start with no record at all.
 * The first non-empty text assigned creates a new ActionTraslation that carries the held language
 * and action ids, and makes it the wrapped Data. Until then, LanguageId and ActionId return the
 * ids passed to the first constructor.
 */
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System;
using System.Linq.Expressions;

namespace Manager.UIModels
{
    public class ActionTranslationUIModel : TranslationUIModel
    {
        private Guid _emptyTranslationActionId;
        /// <summary>
        /// Used when no translation exists yet. The ids are held so that the Translation setter can
        /// create the record later.
        /// </summary>
        public ActionTranslationUIModel(Guid lang, Guid action)
            : base(null)
        {
            _emptyTranslationLanguageId = lang;
            _emptyTranslationActionId = action;
        }

        public ActionTranslationUIModel(IDataObject data)
            : base(data)
        {
            Data = data;
        }

        public ActionTraslation TranslationAction
        {
            get { return Data as ActionTraslation; }
        }

        private Guid ActionId
        {
            get
            {
                if (TranslationAction != null)
                    return TranslationAction.IDAction;
                return _emptyTranslationActionId;
            }
        }

        public override Guid LanguageId
        {
            get
            {
                if (TranslationAction != null)
                    return TranslationAction.IDIdioma;
                return _emptyTranslationLanguageId;
            }
        }

        public override string Translation
        {
            get
            {
                if (TranslationAction != null)
                    return TranslationAction.Traduccion;
                return string.Empty;
            }

            // With no record, a null or empty value creates nothing, so clearing an untranslated
            // entry leaves Data null. The Translation notification is raised in both branches.
            set
            {
                if (TranslationAction != null)
                {
                    TranslationAction.Traduccion = value;
                }
                else if (!string.IsNullOrEmpty(value))
                {
                    var newData = Models.ModelRepository.GetNewModel<ActionTraslation>();
                    newData.IDIdioma = LanguageId;
                    newData.IDAction = ActionId;
                    newData.Traduccion = value;
                    Data = newData;
                }
                NotifyDataChanged(() => Translation);
            }
        }
    }
}
