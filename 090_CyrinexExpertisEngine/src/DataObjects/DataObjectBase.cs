using System;

namespace Cyrinex.Expertis.Engine.DataObjects
{
    /// <summary>
    /// Base of the system tables' data objects. A new object is New; the DAL marks the objects it reads
    /// Unchanged. Every setter calls SetOriginal before it assigns, so the first change of an Unchanged
    /// object keeps a copy of it as Original and makes it Modified. CommitChanges runs after the object
    /// was saved.
    /// </summary>
    [Serializable]
    public abstract class DataObjectBase<T> : IDataObject, ICloneable where T : DataObjectBase<T>
    {
        private DataObjectState m_State = DataObjectState.New;
        private T m_Original;

        protected DataObjectBase()
        {
        }

        public DataObjectState State
        {
            get { return m_State; }
        }

        /// <summary>
        /// The object as it was read, before its first change; null while it is unchanged or new.
        /// </summary>
        public T Original
        {
            get { return m_Original; }
        }

        object IDataObject.Original
        {
            get { return m_Original; }
        }

        [Obsolete("Mantenido únicamente por compatibilidad con versiones anteriores")]
        public object GetOriginal()
        {
            return m_Original;
        }

        public void SetState(DataObjectState newState)
        {
            m_State = newState;
        }

        /// <summary>
        /// Called by every setter before the field changes: the first change of a read object keeps
        /// the values it had as Original and marks it Modified.
        /// </summary>
        protected void SetOriginal()
        {
            if (m_State == DataObjectState.Unchanged)
            {
                if (m_Original == null)
                {
                    m_Original = CopyAsOriginal();
                }
                m_State = DataObjectState.Modified;
            }
        }

        /// <summary>
        /// Takes the given object as the original of this one. A new object that gets an original is
        /// saved as a change of that original.
        /// </summary>
        public void SetOriginal(T original)
        {
            m_Original = original;
            if (original != null && m_State == DataObjectState.New)
            {
                m_State = DataObjectState.Modified;
            }
        }

        public void CommitChanges()
        {
            m_Original = null;
            m_State = DataObjectState.Unchanged;
        }

        /// <summary>
        /// Marks the object for deletion. A new object that was never saved has nothing to delete and
        /// is left Unchanged, so saving it does nothing.
        /// </summary>
        public void Delete()
        {
            if (m_State == DataObjectState.New)
            {
                m_State = DataObjectState.Unchanged;
                return;
            }
            if (m_Original == null)
            {
                m_Original = CopyAsOriginal();
            }
            m_State = DataObjectState.Deleted;
        }

        /// <summary>
        /// Gives a new object of the same class with the same state and original; the derived classes
        /// copy their fields onto it.
        /// </summary>
        public virtual T Clone()
        {
            T clone = (T)Activator.CreateInstance(this.GetType(), true);
            DataObjectBase<T> cloneBase = clone;
            cloneBase.m_State = m_State;
            cloneBase.m_Original = m_Original;
            return clone;
        }

        object ICloneable.Clone()
        {
            return Clone();
        }

        private T CopyAsOriginal()
        {
            T copy = (T)this.MemberwiseClone();
            DataObjectBase<T> copyBase = copy;
            copyBase.m_Original = null;
            copyBase.m_State = DataObjectState.Unchanged;
            return copy;
        }
    }
}
