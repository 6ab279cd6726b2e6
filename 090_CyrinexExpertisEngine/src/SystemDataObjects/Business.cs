/*
 * Business maps the xBusiness table, whose only column and primary key is the Assembly string. Its
 * setter calls SetOriginal before storing the value, and Clone copies that one field after
 * base.Clone().
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable]
    [Table("xBusiness")]
    public class Business : DataObjectBase<Business>
    {

        #region Variables locales

        protected string m_Assembly;

        #endregion

        #region Propiedades

        [Column("Assembly", IsPrimaryKey = true)]
        public virtual string Assembly
        {
            get { return m_Assembly; }
            set
            {
                SetOriginal();
                m_Assembly = value;
            }
        }

        #endregion

        #region Métodos

        public override Business Clone()
        {
            Business copy = base.Clone();

            // The unqualified m_Assembly here means this.m_Assembly.
            copy.m_Assembly = m_Assembly;

            return copy;
        }

        #endregion

    } // class Business

} // namespace Cyrinex.Expertis.Engine.SystemDataObjects
