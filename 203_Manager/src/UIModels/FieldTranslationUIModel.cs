/*
 * Represents one field's translation into one language. Either it wraps an existing
 * FieldTraslation, or it is built from a language id and a field id with no data behind it. In
 * that second case the ids are kept in fields, and the first non-empty translation assigned
 * creates a new FieldTraslation from ModelRepository and makes it the wrapped Data. After that,
 * the ids and the text are read from that object.
 */
using System.Linq.Expressions;
using Cyrinex.Expertis.Engine;
using System;
using Cyrinex.Expertis.Engine.DataObjects;
using Manager.Models;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.UIModels
{
    class FieldTranslationUIModel : TranslationUIModel
    {
        /// <summary>
        /// Field id used only while no FieldTraslation is wrapped; once one is wrapped, its IDCampo
        /// is used.
        /// </summary>
        Guid _emptyTranslationFieldId;

        /// <summary>
        /// Constructor
        /// </summary>
        public FieldTranslationUIModel(Guid lang, Guid fieldID)
            : base(null)
        {
            // Data is null here, so LanguageId and FieldId fall back to these two stored ids.
            _emptyTranslationLanguageId = lang;
            _emptyTranslationFieldId = fieldID;
        }

        public FieldTranslationUIModel(IDataObject data)
            : base(data)
        {
            this.Data = data;
        }

        /// <summary>
        /// Returns the field translation object if exists. Null if not
        /// </summary>
        public Cyrinex.Expertis.Engine.SystemDataObjects.FieldTraslation TranslationAction
        {
            // The as cast gives null when Data is null or of another type, which sends FieldId,
            // LanguageId and Translation to their fallback values.
            get { return this.Data as Cyrinex.Expertis.Engine.SystemDataObjects.FieldTraslation; }
        }


        public Guid FieldId
        {
            get { return this.TranslationAction == null ? _emptyTranslationFieldId : this.TranslationAction.IDCampo; }
        }

        /// <summary>
        /// Returns the language ID
        /// </summary>
        public override Guid LanguageId
        {
            get { return this.TranslationAction == null ? _emptyTranslationLanguageId : this.TranslationAction.IDIdioma; }
        }

        /// <summary>
        /// Gets or sets the translation for the field. Update the data object if necesary
        /// </summary>
        public override string Translation
        {
            get { return this.TranslationAction == null ? string.Empty : this.TranslationAction.Traduccion; }
            set
            {
                // When an object is wrapped, any value, including empty or null, is written
                // straight into it. Otherwise only a non-empty value creates a new object, filled
                // with the current language and field ids; an empty value leaves Data null and
                // Translation still reads "". The notification is raised in every case.
                if (this.TranslationAction != null)
                    this.TranslationAction.Traduccion = value;
                else
                {
                    if (!string.IsNullOrEmpty(value))
                    {
                        FieldTraslation action = ModelRepository.GetNewModel<FieldTraslation>();
                        action.IDIdioma = this.LanguageId;
                        action.IDCampo = this.FieldId;
                        action.Traduccion = value;

                        this.Data = action;
                    }
                }
                base.NotifyDataChanged(() => Translation);
            }
        }

        public string FieldDesc
        {
            get
            {
                // Queries the repository on every read. A Field matching FieldId must exist,
                // because its description is read without a null check.
                return ModelRepository.GetModel<Field>(f => f.IDCampo.Equals(this.FieldId)).DescCampo;
            }
        }
    }
}
