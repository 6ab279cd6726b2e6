/*
 * Wraps a text record for editing and pairs it with one translation in the session language.
 * IDText and DesignText map to the record with NotifyDataChanged, while Domain and CreationDate
 * notify only through OnPropertyChanged. UpdateUI loads the translation once, copies it into the
 * text value for records in the Created state, and refreshes bindings. Translation then reads from
 * that cached translation.
 */
using System;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;

namespace Manager.UIModels
{
    internal class TextUIModel : UIModelBase<Text>
    {
        #region attrs

        /// <summary>
        /// Cached translation. It stays null until UpdateUI or CurrentTranslation sets it, and
        /// until then Translation returns null.
        /// </summary>
        TextTraslation _currentTranslation = null;

        #endregion attrs

        #region Represented Properties

        public TextUIModel(Text data)
            : base(data)
        { }

        public TextUIModel()
        { }

        public Guid IDText
        {
            get { return Data.IDText; }
            set
            {
                if (Data.IDText == value)
                    return;

                Data.IDText = value;
                NotifyDataChanged(() => IDText);
            }
        }

        public string DesignText
        {
            get { return Data.TextValue; }
            set
            {
                if (Data.TextValue == value)
                    return;

                Data.TextValue = value;
                NotifyDataChanged(() => DesignText);
            }
        }

        #endregion Represented Properties

        #region Other Properties

        public string Translation
        {
            get { return _currentTranslation?.Traduccion; }
        }

        internal TextTraslation CurrentTranslation
        {
            get { return _currentTranslation; }
            set { _currentTranslation = value; }
        }

        public string Domain
        {
            get { return Data.Domain; }
            set 
            {
                if (Data.Domain == value)
                    return;

                Data.Domain = value;
                OnPropertyChanged(() => Domain);
            }
        }

        public DateTime? CreationDate
        {
            get { return Data.FechaCreacion; }
            set 
            {
                if (Data.FechaCreacion == value)
                    return;

                Data.FechaCreacion = value;
                OnPropertyChanged(() => CreationDate);
            }
        }

        #endregion Other Properties

        #region Overrides
        public override void InitialiseNewData()
        {
            base.InitialiseNewData();

            Data.IDText = Guid.NewGuid();
            // A new text gets a fresh id and today's date; DateTime.Today carries no time part,
            // only midnight.
            Data.FechaCreacion = DateTime.Today;
        }

        public override bool IsValid
        {
            get { return !String.IsNullOrEmpty(DesignText); }
        }
        #endregion Overrides

        #region Methods

        internal void UpdateUI()
        {
            if (_currentTranslation == null)
                _currentTranslation = ModelRepository.GetModel<TextTraslation>(tt => (tt.IDText == IDText && tt.IDIdioma == Cyrinex.Expertis.Engine.UI.ExpertisApp.Token.LanguageId));

            // Only records in the Created state take the translation as their text value; loaded
            // records keep their stored text.
            if (Data.State == Cyrinex.Expertis.Engine.DataObjects.DataObjectState.Created)
                Data.TextValue = _currentTranslation.Traduccion;

            // An empty property name is the INotifyPropertyChanged convention for "all properties
            // changed", so every binding on this object rereads.
            OnPropertyChanged(string.Empty);
        }
        #endregion Methods
    }
}
