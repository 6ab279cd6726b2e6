/*
 * Represents one menu item's translation into one language. It mirrors FieldTranslationUIModel: it
 * either wraps an existing MenuItemTraslation, or it keeps a language id and a menu item id until
 * the first non-empty translation creates a new MenuItemTraslation from ModelRepository and stores
 * it as Data. LanguageId, MenuItemId and Translation read the wrapped object when there is one,
 * and the stored ids otherwise.
 */
using System.Linq.Expressions;
using Cyrinex.Expertis.Engine;
using System;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.DataObjects;
using Manager.Models;

namespace Manager.UIModels
{
    public class MenuItemTranslationUIModel : TranslationUIModel
    {
        /// <summary>
        /// Menu item id used only while nothing is wrapped.
        /// </summary>
        Guid _emptyTranslationMenuItemId;

        /// <summary>
        /// Constructor
        /// </summary>
        public MenuItemTranslationUIModel(Guid lang, Guid menuItemID)
            : base(null)
        {
            // Data starts null, so LanguageId and MenuItemId return these stored ids until a
            // translation creates an object.
            _emptyTranslationLanguageId = lang;
            _emptyTranslationMenuItemId = menuItemID;
        }

        public MenuItemTranslationUIModel(IDataObject data)
            : base(data)
        {
            this.Data = data;
        }

        /// <summary>
        /// Returns the menuItemTranslation object if exists. Null if not
        /// </summary>
        public Cyrinex.Expertis.Engine.SystemDataObjects.MenuItemTraslation TranslationAction
        {
            // Null when Data is null or not a MenuItemTraslation, which sends every getter below
            // to its fallback.
            get { return this.Data as Cyrinex.Expertis.Engine.SystemDataObjects.MenuItemTraslation; }
        }
        /// <summary>
        /// Private because it is only needed to fill the new MenuItemTraslation in the Translation
        /// setter.
        /// </summary>
        private Guid MenuItemId
        {
            get
            {
                if (this.TranslationAction == null)
                    return _emptyTranslationMenuItemId;

                return this.TranslationAction.MenuItemID;
            }
        }

        /// <summary>
        /// Returns the language ID
        /// </summary>
        public override Guid LanguageId
        {
            get
            {
                if (this.TranslationAction == null)
                    return _emptyTranslationLanguageId;

                return this.TranslationAction.LanguageID;
            }
        }

        /// <summary>
        /// Gets or sets the translation for the menu item. Update the data object if necesary
        /// </summary>
        public override string Translation
        {
            get
            {
                if (this.TranslationAction == null)
                    return string.Empty;
                return this.TranslationAction.Traslation;
            }
            set
            {

                // An existing object takes any value, including empty. Without one, only a
                // non-empty value creates an object, so clearing an entry that was never
                // translated leaves Data null. Either way, Translation is notified.
                if (this.TranslationAction != null)
                    this.TranslationAction.Traslation = value;
                else
                {
                    if (!string.IsNullOrEmpty(value))
                    {
                        MenuItemTraslation action = ModelRepository.GetNewModel<MenuItemTraslation>();
                        action.LanguageID = this.LanguageId;
                        action.MenuItemID = this.MenuItemId;
                        action.Traslation = value;

                        this.Data = action;
                    }
                }
                base.NotifyDataChanged(() => Translation);
            }
        }
    }
}
