/*
 * Base classes for UI models that wrap an IDataObject. The non-generic class supplies
 * IDataErrorInfo by routing the indexer to ValidateProperty and Error to ValidationError, both
 * null unless a subclass overrides them. It also supplies equality based on the wrapped data. The
 * generic class adds a typed Data property over the same storage. Its InitialiseNewData creates a
 * fresh object from the repository only when none is set.
 */
#region Directivas Using

using System;
using System.ComponentModel; //IDataErrorInfo

using Cyrinex.Expertis.Engine.DataObjects; //IDataObject

using Manager.Models;

#endregion

namespace Manager.UIModels
{
    public abstract class UIModelBase : NotificationModel, IDataErrorInfo, IEquatable<UIModelBase>
    {
        public UIModelBase(IDataObject data)
        {
            this.Data = data;
        }

        public UIModelBase() { }

        /// <summary>
        /// ModelBase
        /// </summary>
        public IDataObject Data
        {
            get;
            set;
        }

        /// <summary>
        /// The private setter is never called in this class, so the base Name stays null unless a
        /// subclass overrides it.
        /// </summary>
        public virtual String Name
        {
            get;
            private set;
        }

        public virtual void InitialiseNewData()
        {
        }

        #region IDataErrorInfo

        public string this[string columnName]
        {
            get { return this.ValidateProperty(columnName); }
        }

        public string Error
        {
            get { return this.ValidationError; }
        }

        public virtual String ValidateProperty(string propertyName)
        {
            return null;
        }

        public virtual String ValidationError { get; set; }

        public virtual Boolean IsValid { get { return true; } }

        #endregion //IDataErrorInfo

        #region IEquatable<ModelBase>

        public bool Equals(UIModelBase other)
        {
            if (other == null)
                return false;

            // Both operands are IDataObject, so this compares references. Two models over the same
            // data instance are equal.
            return this.Data == other.Data;
        }

        #endregion //IEquatable<ModelBase>
    }

    /// <summary>
    /// Modelo base genérico.
    /// </summary>
    /// <typeparam name="TData">Objeto de datos del Modelo.</typeparam>
    public abstract class UIModelBase<TData> : UIModelBase where TData : IDataObject, new()
    {
        public UIModelBase(TData data) : base(data) { }

        public UIModelBase() { }

        public override void InitialiseNewData()
        {
            base.InitialiseNewData();
            // The cast to object allows a null test whatever type TData is. Existing data is never
            // replaced.
            if ((object)this.Data == null)
                this.Data = ModelRepository.GetNewModel<TData>();
        }


        public new TData Data
        {
            // This cast throws if the base Data was set to an object of a different type.
            get { return (TData)base.Data; }
            set { base.Data = value; }
        }
    }
}
