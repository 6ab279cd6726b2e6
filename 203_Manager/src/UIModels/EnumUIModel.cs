/*
 * Wraps an Enumerate data object, which holds an enum name, a member name and a numeric value. It
 * tolerates a missing Data: getters then return empty text or -1, and setters do nothing.
 * TranslatedName resolves the member's display text for the current application language from
 * stored EnumerateTraslation records and falls back to localised text.
 */
using System;
using System.Linq;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;

namespace Manager.UIModels
{
    public class EnumUIModel : UIModelBase<Enumerate>
    {
        public EnumUIModel(Enumerate data) : base(data) { }

        public EnumUIModel() : base() { }

        public string EnumName
        {
            get
            {
                if (Data != null)
                    return Data.NombEnum;
                else
                    return string.Empty;
            }
            set
            {
                // With Data present, the value is always written and notified, even when it is
                // unchanged.
                if (Data == null)
                    return;

                Data.NombEnum = value;
                NotifyDataChanged(() => EnumName);
            }
        }

        public string EnumMember
        {
            get
            {
                if (Data != null)
                    return Data.NombMiembro;
                else
                    return string.Empty;
            }
            set
            {
                if (Data == null)
                    return;

                Data.NombMiembro = value;
                NotifyDataChanged(() => EnumMember);
            }
        }

        public int Value
        {
            get
            {
                // -1 marks missing Data, so a stored value of -1 cannot be told apart from having
                // no record.
                if (Data != null)
                    return Data.Valor;
                else
                    return -1;
            }
            set
            {
                if (Data == null)
                    return;

                Data.Valor = value;
                NotifyDataChanged(() => Value);
            }
        }

        public override string Name
        {
            get 
            {
                if (Data != null)
                    return Data.NombEnum;
                else
                    return string.Empty;
            }
        }

        #region IManagerUIModel Members

        public override bool IsValid
        {
            get 
            {
                // Name is the enum name, so a record needs both an enum name and a member name to
                // be valid. The numeric value is not checked.
                return !string.IsNullOrEmpty(Name) && !string.IsNullOrEmpty(EnumMember);
            }
        } 
        #endregion

        public string TranslatedName
        {
            get
            {
                if (Data == null)
                    return string.Empty;

                string nombreTraducido = null;
                // Translations are matched on member name and on the current token's language
                // only. The enum name is not compared, so the first translation of any enum with
                // this member name is used.
                var enumTranslationList = ModelRepository.GetList<EnumerateTraslation>(
                    pr => (Data != null 
                           && pr.NombMiembro == Data.NombMiembro 
                           && pr.IDIdioma == Cyrinex.Expertis.Engine.UI.ExpertisApp.Token.LanguageId)
                ).ToList();

                if (enumTranslationList != null && enumTranslationList.Count() > 0)
                    nombreTraducido = enumTranslationList.Select(t => t.Traduccion).FirstOrDefault();

                // When no translation is found, or the first one found has no text, the member
                // name is passed to LocalisationProvider instead.
                return nombreTraducido ?? LocalisationProvider.GetLocalisedText(EnumMember);
            }
        }
    }
}
