/*
 * Represents one language's translation of a text, even before a translation row exists. The
 * placeholder constructor only remembers the language and text ids, and the getters fall back to
 * them while Data is not a TextTraslation. Writing a non-empty Translation then creates the row
 * through ModelRepository and makes it Data. Every write tells the parent TextsViewModel to update
 * its selected translation.
 */
using System;
using Manager.ViewModels;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;

namespace Manager.UIModels
{
    class TextTranslationUIModel : TranslationUIModel
    {
        #region attrs

        private TextsViewModel _parent;
        private Guid _emptyTranslationIDText;

        #endregion attrs

        #region Properties

        public TextTraslation TextTranslation
        {
            get { return Data as TextTraslation; }
        }

        #endregion Properties

        #region Constructor

        public TextTranslationUIModel(Guid lang, Guid textId, TextsViewModel parent)
            : base(null)
        {
            _emptyTranslationLanguageId = lang;
            _emptyTranslationIDText = textId;
            _parent = parent;
        }

        public TextTranslationUIModel(Cyrinex.Expertis.Engine.DataObjects.IDataObject data, TextsViewModel parent)
            : base(data)
        {
            Data = data;
            _parent = parent;
        }

        #endregion Constructor

        #region Properties

        Guid IDText
        {
            get { return (TextTranslation != null) ? TextTranslation.IDText : _emptyTranslationIDText; }
        }

        public override Guid LanguageId
        {
            get { return (TextTranslation != null) ? TextTranslation.IDIdioma : _emptyTranslationLanguageId; }
        }

        public override string Translation
        {
            // Returns an empty string rather than null when no translation row exists.
            get { return (TextTranslation != null)?TextTranslation.Traduccion:string.Empty; }
            set
            { 
                if(TextTranslation != null)
                    TextTranslation.Traduccion = value;
                else if(!string.IsNullOrEmpty(value))
                {
                    TextTraslation tt = ModelRepository.GetNewModel<TextTraslation>();
                    tt.IDIdioma = this.LanguageId;
                    tt.IDText = this.IDText;
                    tt.Traduccion = value;
                    // Replacing Data switches LanguageId and IDText from the placeholder fields to
                    // the new row.
                    Data = tt;
                }
                NotifyDataChanged(() => Translation);

                _parent.UpdateSelectedTranslation();
            }
        }

        public override string Name
        {
            get { return Translation;}
        }

        #endregion Properties
    }
}
