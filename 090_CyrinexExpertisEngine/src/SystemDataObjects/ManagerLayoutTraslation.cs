/*
 * Maps one row of table xManagerLayoutTraslation, keyed on the pair IDIdioma and IDLayout, with
 * Traduccion as its only non-key column. Setters call SetOriginal before storing, and Clone copies
 * the three fields directly onto the object returned by base.Clone.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable()]
    [Table("xManagerLayoutTraslation")]
    public class ManagerLayoutTraslation : DataObjectBase<ManagerLayoutTraslation>
    {
        protected Guid m_IDIdioma;
        protected Guid m_IDLayout;
        protected string m_Traduccion;
        /// <summary>
        /// IDIdioma and IDLayout together form the key, so one IDLayout can hold a separate
        /// Traduccion for each IDIdioma value.
        /// </summary>
        [Column("IDIdioma", IsPrimaryKey = true)]
        public virtual Guid IDIdioma
        {
            get { return m_IDIdioma; }
            set { SetOriginal(); m_IDIdioma = value; }
        }
        [Column("IDLayout", IsPrimaryKey = true)]
        public virtual Guid IDLayout
        {
            get { return m_IDLayout; }
            set { SetOriginal(); m_IDLayout = value; }
        }
        [Column("Traduccion")]
        public virtual string Traduccion
        {
            get { return m_Traduccion; }
            set { SetOriginal(); m_Traduccion = value; }
        }
        // Methods
        public override ManagerLayoutTraslation Clone()
        {
            ManagerLayoutTraslation dataObject;
            dataObject = base.Clone();
            dataObject.m_IDIdioma = m_IDIdioma;
            dataObject.m_IDLayout = m_IDLayout;
            dataObject.m_Traduccion = m_Traduccion;
            return dataObject;
        }
    }
}
