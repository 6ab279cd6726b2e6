/*
 * Represents a report's translation in one language, where the translation record may not exist
 * yet. Built from a language and report id, Data is null, and the text reads as empty while the
 * ids come from stored fallbacks. The first non-empty Translation assignment creates a
 * ReportTraslation through ModelRepository, fills it with those ids and the text, and makes it the
 * Data; from then on every read goes to that record.
 */
using System;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.DataObjects;
using Manager.Models;
using System.Linq.Expressions;

namespace Manager.UIModels
{
    public class ReportTranslationUIModel : TranslationUIModel
    {
        #region Miembros Privados
        /// <summary>
        /// Report id used only while no record exists; IDInforme falls back to it.
        /// </summary>
        private Guid _emptyTranslationIDInforme;
        #endregion

        #region Propiedades
        public ReportTraslation TranslationReport
        {
            get
            {
                return this.Data as ReportTraslation;
            }
        }	

		private Guid IDInforme
        {
            get
            {
                if (TranslationReport != null)
					return TranslationReport.IDInforme;
                else
                    return _emptyTranslationIDInforme;
            }
        }

        public override Guid LanguageId
        {
            get
            {
                if (this.TranslationReport != null)
                    return this.TranslationReport.IDIdioma;
                else
                    return this._emptyTranslationLanguageId;
            }
        }

        public override string Translation
        {
            get
            {
                if (this.TranslationReport != null)
                    return this.TranslationReport.Traduccion;
                else
                    return string.Empty;
            }
            set
            {
                // An existing record is edited in place, even when the new text is empty.
                if (this.TranslationReport != null)
                    this.TranslationReport.Traduccion = value;
                else if (!string.IsNullOrEmpty(value))
                {
                    ReportTraslation newTranslation = ModelRepository.GetNewModel<ReportTraslation>();
                    newTranslation.IDIdioma = this.LanguageId;
                    // The ids come from the constructor fallbacks, because Data is still null
                    // until the line after.
                    newTranslation.IDInforme = this.IDInforme;
                    newTranslation.Traduccion = value;                    
                    this.Data = newTranslation;
                }
                this.NotifyDataChanged(() => this.Translation);
            }
        }
        #endregion
        #region Constructores
        public ReportTranslationUIModel(Guid lang, Guid report)
            : base(null)
        {
            // The language field belongs to the base class; LanguageId returns it while no record
            // exists.
            _emptyTranslationLanguageId = lang;
            _emptyTranslationIDInforme = report;
        }

        public ReportTranslationUIModel(IDataObject data)
            : base(data)
        {
            // TranslationReport reads Data through an as-cast, so an object that is not a
            // ReportTraslation makes the getters use their fallbacks.
            this.Data = data;
        }
        #endregion
    }
}
