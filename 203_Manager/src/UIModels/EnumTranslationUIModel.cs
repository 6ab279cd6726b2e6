/*
 * Presents one enum member's translation for one language. Before a record exists, the row is
 * backed by language, enum and member keys kept in fields; afterwards it is backed by an
 * EnumerateTraslation record. Getters read the record when there is one and otherwise fall back to
 * those keys. The Translation setter edits the record, removes it from ModelRepository when it is
 * cleared, or creates a new one on the first input.
 */
using System;
using System.Linq;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;

namespace Manager.UIModels
{
	public class EnumTranslationUIModel : TranslationUIModel
	{
        /// <summary>
        /// These keys describe a row that has no record yet, and they seed the record that the
        /// Translation setter creates.
        /// </summary>
        private string _emptyTranslationEnumName;
        private string _emptyTranslationEnumMember;

        public EnumTranslationUIModel(Guid LanguageId, string enumName, string enumMember)
            : base(null)
        {
            _emptyTranslationLanguageId = LanguageId;
            _emptyTranslationEnumName = enumName;
            _emptyTranslationEnumMember = enumMember;
        }

        public EnumTranslationUIModel(IDataObject data)
            : base(data)
        {
            Data = data;
        }

        /// <summary>
        /// This is null when Data is null or is not an EnumerateTraslation, which is how the class
        /// tells an empty row from one backed by a record.
        /// </summary>
        public EnumerateTraslation EnumerateTraslation { get { return Data as EnumerateTraslation; } }

        public override Guid LanguageId
        {
            get
            {
                if (EnumerateTraslation != null)
                    return EnumerateTraslation.IDIdioma;
                else
                    return _emptyTranslationLanguageId;
            }
        }

        public string EnumName
        {
            get
            {
                if (EnumerateTraslation != null)
                    return EnumerateTraslation.NombEnum;
                else
                    return _emptyTranslationEnumName;
            }
        }

        private string EnumMember
        {
            get
            {
                if (EnumerateTraslation != null)
                    return EnumerateTraslation.NombMiembro;
                else
                    return _emptyTranslationEnumMember;
            }
        }

        public override string Translation
        {
            get
            {
                // A row without a record shows an empty translation rather than null.
                if (EnumerateTraslation != null)
                    return EnumerateTraslation.Traduccion;
                else
                    return string.Empty;
            }
            set
            {
                // A record that already exists, stored or new, gets edited in place; only when
                // there is no record yet is a fresh one created.
                if (EnumerateTraslation != null)
                {
                    EnumerateTraslation.Traduccion = value;
                    // Clearing the text deletes the record from the repository, but Data still
                    // points to it, so its keys stay available for the re-add below. A null value
                    // is written but neither deletes nor re-adds.
                    if (value == string.Empty)
                        ModelRepository.DeleteModel(Data);
                    // A new record that was cleared has left the repository, so typing again
                    // puts it back.
                    else if (value != null && EnumerateTraslation.State == DataObjectState.New && !ModelRepository.GetList<EnumerateTraslation>().Contains(EnumerateTraslation))
                        ModelRepository.AddModel(Data);
                }
                else if (!string.IsNullOrEmpty(value))
                {
                    EnumerateTraslation enumTraslation = ModelRepository.GetNewModel<EnumerateTraslation>();
                    enumTraslation.IDIdioma = LanguageId;
                    enumTraslation.NombEnum = EnumName;
                    enumTraslation.NombMiembro = EnumMember;
                    enumTraslation.Traduccion = value;

                    // From here on the getters read the new record instead of the key fields.
                    Data = enumTraslation;             
                }

                // The notification is raised on every call, including when null or empty is set on
                // a row that has no record.
                NotifyDataChanged(() => Translation);
            }
        } 
	}
}
