/*
 * Maps one row of table xMessages, keyed on an integer IDMessage together with the IDIdioma Guid,
 * and holding a Traduccion string and a FechaCreacion timestamp. Setters call SetOriginal before
 * storing, and Clone copies all four fields onto the base.Clone result.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable()]
    [Table("xMessages")]
    public class Messages : DataObjectBase<Messages>
    {
        protected int m_IDMessage;
        protected Guid m_IDIdioma;
        protected string m_Traduccion;
        /// <summary>
        /// A non-nullable DateTime, so an object whose FechaCreacion was never set holds
        /// DateTime.MinValue rather than null.
        /// </summary>
        protected DateTime m_FechaCreacion;
        /// <summary>
        /// The same IDMessage number can appear once for each IDIdioma value, since both form the
        /// key.
        /// </summary>
        [Column("IDMessage", IsPrimaryKey = true)]
        public virtual int IDMessage
        {
            get { return m_IDMessage; }
            set { SetOriginal(); m_IDMessage = value; }
        }
        [Column("IDIdioma", IsPrimaryKey = true)]
        public virtual Guid IDIdioma
        {
            get { return m_IDIdioma; }
            set { SetOriginal(); m_IDIdioma = value; }
        }
        [Column("Traduccion")]
        public virtual string Traduccion
        {
            get { return m_Traduccion; }
            set { SetOriginal(); m_Traduccion = value; }
        }
        [Column("FechaCreacion")]
        public virtual DateTime FechaCreacion
        {
            get { return m_FechaCreacion; }
            set { SetOriginal(); m_FechaCreacion = value; }
        }
        // Methods
        public override Messages Clone()
        {
            Messages dataObject;
            dataObject = base.Clone();
            dataObject.m_IDMessage = m_IDMessage;
            dataObject.m_IDIdioma = m_IDIdioma;
            dataObject.m_Traduccion = m_Traduccion;
            dataObject.m_FechaCreacion = m_FechaCreacion;
            return dataObject;
        }
    }
}
