/*
 * Maps one row of table xProgramReport, keyed on IDPrograma and IDInforme, with a Predeterminado
 * flag and an integer Order. Setters call SetOriginal before storing, and Clone copies all four
 * fields onto the base.Clone result.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable()]
    [Table("xProgramReport")]
    public class ProgramReport : DataObjectBase<ProgramReport>
    {
        protected Guid m_IDPrograma;
        protected Guid m_IDInforme;
        /// <summary>
        /// Predeterminado is a per-row flag; nothing in this class stops several rows for one
        /// IDPrograma from all having it set to true.
        /// </summary>
        protected bool m_Predeterminado;
        /// <summary>
        /// Order is outside the key, so rows for one IDPrograma can share an Order value.
        /// </summary>
        protected int m_Order;
        [Column("IDPrograma", IsPrimaryKey = true)]
        public virtual Guid IDPrograma
        {
            get { return m_IDPrograma; }
            set { SetOriginal(); m_IDPrograma = value; }
        }
        [Column("IDInforme", IsPrimaryKey = true)]
        public virtual Guid IDInforme
        {
            get { return m_IDInforme; }
            set { SetOriginal(); m_IDInforme = value; }
        }
        [Column("Predeterminado")]
        public virtual bool Predeterminado
        {
            get { return m_Predeterminado; }
            set { SetOriginal(); m_Predeterminado = value; }
        }
        [Column("Order")]
        public virtual int Order
        {
            get { return m_Order; }
            set { SetOriginal(); m_Order = value; }
        }
        // Methods
        public override ProgramReport Clone()
        {
            ProgramReport dataObject;
            dataObject = base.Clone();
            dataObject.m_IDPrograma = m_IDPrograma;
            dataObject.m_IDInforme = m_IDInforme;
            dataObject.m_Predeterminado = m_Predeterminado;
            dataObject.m_Order = m_Order;
            return dataObject;
        }
    }
}
