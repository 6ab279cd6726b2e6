/*
 * Represents one message's translation in one language, where the translation record may not exist
 * yet. Built from a language and message id, the model starts with a null Data, and its getters
 * fall back to the stored ids and an empty translation. The first non-empty Translation assignment
 * creates a Messages model through ModelRepository, fills its language, message id and text from
 * those fallbacks, and makes it the Data; from then on every read goes to that record.
 */
using System;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System.Linq.Expressions;
using Cyrinex.Expertis.Engine.DataObjects;
using Manager.Models;

namespace Manager.UIModels
{
    public class MessageTranslationUIModel : TranslationUIModel
    {
        #region Miembros Privados
        private Guid _languageId;
        /// <summary>
        /// Message id used only while no record exists; IDMessage falls back to it.
        /// </summary>
        private int _emptyTranslationMessageId;

        #endregion

        #region Propiedades
        public Messages Message
        {
            get
            {
                return this.Data as Messages;
            }
        }

        private int IDMessage
        {
            get
            {
                if (Message != null)
                    return Message.IDMessage;
                else
                    return _emptyTranslationMessageId;
            }
        }

        public override Guid LanguageId
        {
            get
            {
                if (this.Message != null)
                    return this.Message.IDIdioma;
                else
                    return this._languageId;
            }
        }

        public override string Translation
        {
            get
            {
                if (this.Message != null)
                    return this.Message.Traduccion;
                else
                    return string.Empty;
            }
            set
            {
                // An existing record is edited in place, even when the new text is empty.
                if (this.Message != null)
                    this.Message.Traduccion = value;
                else if (!string.IsNullOrEmpty(value))
                {
                    var newTranslation = ModelRepository.GetNewModel<Messages>();
                    newTranslation.IDIdioma = this.LanguageId;
                    // IDMessage and LanguageId still return the constructor values here, because
                    // Data is replaced only on the line after.
                    newTranslation.IDMessage = this.IDMessage;
                    newTranslation.Traduccion = value;
                    this.Data = newTranslation;
                }
                this.NotifyDataChanged(() => this.Translation);
            }
        }

        public override string Name
        {
            get { return this.Message == null ? null : this.Message.Traduccion; }
        }
        #endregion

        #region Constructores
        public MessageTranslationUIModel(Guid lang, int message)
            : base(null)
        {
            _languageId = lang;
            _emptyTranslationMessageId = message;
        }

        public MessageTranslationUIModel(IDataObject data)
            : base(data)
        {
            // Message reads Data through an as-cast, so a data object that is not a Messages
            // leaves Message null and the getters use their fallbacks.
            this.Data = data;
        }

        #endregion

        #region Métodos Públicos

        public override void InitialiseNewData()
        {
            base.InitialiseNewData();
            // Copies the language given to the first constructor onto the record created by the
            // base initialisation.
            this.Message.IDIdioma = _languageId;
        }
        #endregion
    }
}
