/*
 * Represents a program's caption and form caption in one language, where the translation record
 * may not exist yet. Built from a language and program id, Data is null and both texts read as
 * empty; whichever setter first receives non-empty text creates a ProgramTraslation through
 * ModelRepository, fills it from the stored ids, sets the other text to empty, and makes it the
 * Data. Validation requires the two texts to be both empty or both filled.
 */
using System;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;
using System.Linq.Expressions;
using Cyrinex.Expertis.Engine.DataObjects;
using System.Xml.XPath;

namespace Manager.UIModels
{
    public class ProgramTranslationUIModel : TranslationUIModel
    {
        #region Miembros Privados
        /// <summary>
        /// Program id used only while no record exists; ProgramId falls back to it.
        /// </summary>
        private Guid _emptyTranslationProgramId;
        #endregion

        #region Propiedades
        public ProgramTraslation TranslationProgram
        {
            get
            {
                return this.Data as ProgramTraslation;
            }
        }
		
		public Guid IDPrograma
        {
            get
            {
				// This goes through ProgramId below, which falls back to the stored program id
				// when Data is null.
				return this.ProgramId;
            }
        }

		private Guid ProgramId
        {
            get
            {
                if (TranslationProgram != null)
					return TranslationProgram.IDPrograma;
                else
                    return _emptyTranslationProgramId;
            }
        }

        public override Guid LanguageId
        {
            get
            {
                if (this.TranslationProgram != null)
                    return this.TranslationProgram.IDIdioma;
                else
                    return this._emptyTranslationLanguageId;
            }
        }

        public override string Translation
        {
            get
            {
                if (this.TranslationProgram != null)
                    return this.TranslationProgram.Traduccion;
                else
                    return string.Empty;
            }
            set
            {
                // With a record present the text is written as given, empty included.
                if (this.TranslationProgram != null)
                    this.TranslationProgram.Traduccion = value;
                else if (!string.IsNullOrEmpty(value))
                {
                    ProgramTraslation newTranslation = ModelRepository.GetNewModel<ProgramTraslation>();
                    newTranslation.IDIdioma = this.LanguageId;
                    newTranslation.IDPrograma = this.ProgramId;
                    newTranslation.Traduccion = value;
                    // The form text starts empty rather than null, so the pair rule in IsValid
                    // fails until FormTranslation is also filled.
                    newTranslation.TraduccionForm = string.Empty;
                    this.Data = newTranslation;
                }
                this.NotifyDataChanged(() => this.Translation);
            }
        }

        public string FormTranslation
        {
            get
            {
                if (TranslationProgram != null)
                    return TranslationProgram.TraduccionForm;
                else
                    return string.Empty;
            }
            set
            {
                if (this.TranslationProgram != null)
                    this.TranslationProgram.TraduccionForm = value;
                else if (!string.IsNullOrEmpty(value))
                {
                    var newTranslation = ModelRepository.GetNewModel<ProgramTraslation>();
                    newTranslation.IDIdioma = this.LanguageId;
                    newTranslation.IDPrograma = this.ProgramId;
                    // The caption starts empty, mirroring the Translation setter, so either setter
                    // can create the record first.
                    newTranslation.Traduccion = string.Empty;
                    newTranslation.TraduccionForm = value;
                    this.Data = newTranslation; 
                }
                this.NotifyDataChanged(() => this.FormTranslation);
            }
        }
        #endregion
        #region Constructores
        public ProgramTranslationUIModel(Guid lang, Guid program)
            : base(null)
        {
            // The language field belongs to the base class; LanguageId reads it while Data is
            // null.
            _emptyTranslationLanguageId = lang;
            _emptyTranslationProgramId = program;
        }

        public ProgramTranslationUIModel(IDataObject data)
            : base(data)
        {
            this.Data = data;
        }

        #endregion

        #region Validación

        public override string ValidateProperty(string propertyName)
        {
            this.ValidationError = null;
            // The two texts must be both empty or both filled. Example: Translation "Clientes"
            // with an empty FormTranslation sets an error; both empty or both filled leave
            // ValidationError null.
            if ((string.IsNullOrEmpty(this.Translation) && !string.IsNullOrEmpty(this.FormTranslation)) ||
                (!string.IsNullOrEmpty(this.Translation) && string.IsNullOrEmpty(this.FormTranslation)))
            {
                // The message begins with a line break and names the language through
                // LanguageDisplay.
                this.ValidationError = "\nDeben rellenarse ambas traducciones en " + this.LanguageDisplay;
            }
            return this.ValidationError;
        }

        public override bool IsValid
        {
            get
            {
                // Applies the same pair rule as ValidateProperty but leaves ValidationError
                // untouched, so reading it has no side effect; a language with no translations at
                // all is valid.
                if ((string.IsNullOrEmpty(this.Translation) && !string.IsNullOrEmpty(this.FormTranslation)) ||
                    (!string.IsNullOrEmpty(this.Translation) && string.IsNullOrEmpty(this.FormTranslation)))
                    return false;

                return true;
            }
        }

        #endregion
    }
}
