/*
 * Exposes a Language record's id and name to the UI, writing each change to the record and raising
 * NotifyDataChanged only when the new value differs from the stored one. InitialiseNewData gives a
 * new language its own Guid, and a language is valid once its name is non-empty.
 */
using System;
using System.Linq.Expressions;

using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.UIModels
{
    public class LanguageUIModel : UIModelBase<Language>
    {
        #region Constructors

        public LanguageUIModel(Language data)
            : base(data)
        {
        }

        public LanguageUIModel()
            : base()
        {
        }

        #endregion

        #region Properties

        public Guid LanguageID
        {
            get
            {
                return this.Data.IDIdioma;
            }
            set
            {
                // Assigning the id already stored returns early, so no change event fires and the
                // record is not marked as changed.
                if (Data.IDIdioma == value)
                    return;

                this.Data.IDIdioma = value;
                this.NotifyDataChanged(() => LanguageID);
            }
        }

        public string LanguageName
        {
            get
            {
                return this.Data.DescIdioma;
            }
            set
            {
                if (Data.DescIdioma == value)
                    return;

                this.Data.DescIdioma = value;
                this.NotifyDataChanged(() => LanguageName);
            }
        }

        #endregion

        #region Overrides

        public override string Name
        {
            // Name mirrors LanguageName but returns null when Data is null instead of
            // dereferencing it.
            get { return this.Data == null ? null : Data.DescIdioma; }
        }

        public override void InitialiseNewData()
        {
            base.InitialiseNewData();
            this.Data.IDIdioma = Guid.NewGuid();
        }

        #endregion

        #region IValidatable Members

        public override bool IsValid
        {
            // Only null and empty names fail; a name of spaces passes.
            get { return !string.IsNullOrEmpty(this.LanguageName); }
        }

        #endregion
    }
}
