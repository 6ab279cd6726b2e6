/*
 * Base for the translation rows. Subclasses supply LanguageId and override Translation. The
 * Language object is fetched from ModelRepository on every read, and LanguageDisplay reads its
 * description.
 */
using System.Linq.Expressions;
using Cyrinex.Expertis.Engine;
using System;
using Cyrinex.Expertis.Engine.DataObjects;
using Manager.Models;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.UIModels
{
    public abstract class TranslationUIModel : UIModelBase
    {
        /// <summary>
        /// Set by the id-only subclass constructors and returned by their LanguageId while no data
        /// object is wrapped.
        /// </summary>
        protected Guid _emptyTranslationLanguageId;

        public abstract Guid LanguageId { get; }

        public virtual Language Language { get { return ModelRepository.GetModel<Language>(lm => lm.IDIdioma.Equals(LanguageId)); } }

        /// <summary>
        /// A Language matching LanguageId must exist, because its description is read without a
        /// null check.
        /// </summary>
        public virtual string LanguageDisplay { get { return Language.DescIdioma; } }

        public virtual string Translation { get; set; }

        /// <summary>
        /// Constructor
        /// </summary>
        public TranslationUIModel(IDataObject data): base(data)
        {

        }
    }
}
