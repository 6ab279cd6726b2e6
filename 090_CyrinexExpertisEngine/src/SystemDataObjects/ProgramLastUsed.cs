/*
 * Maps one row of table xProgramLastUsed, keyed on the IDPrograma and IDUsuario pair, with one
 * nullable Fecha timestamp. Setters call SetOriginal before storing, and Clone copies the three
 * fields onto the base.Clone result.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable()]
    [Table("xProgramLastUsed")]
    public class ProgramLastUsed : DataObjectBase<ProgramLastUsed>
    {
        protected Guid m_IDPrograma;
        protected Guid m_IDUsuario;
        /// <summary>
        /// Nullable, so a row for a given IDPrograma and IDUsuario pair may exist with no Fecha;
        /// Clone carries the null across.
        /// </summary>
        protected DateTime? m_Fecha;
        [Column("IDPrograma", IsPrimaryKey = true)]
        public virtual Guid IDPrograma
        {
            get { return m_IDPrograma; }
            set { SetOriginal(); m_IDPrograma = value; }
        }
        [Column("IDUsuario", IsPrimaryKey = true)]
        public virtual Guid IDUsuario
        {
            get { return m_IDUsuario; }
            set { SetOriginal(); m_IDUsuario = value; }
        }
        [Column("Fecha")]
        public virtual DateTime? Fecha
        {
            get { return m_Fecha; }
            set { SetOriginal(); m_Fecha = value; }
        }
        // Methods
        public override ProgramLastUsed Clone()
        {
            ProgramLastUsed dataObject;
            dataObject = base.Clone();
            dataObject.m_IDPrograma = m_IDPrograma;
            dataObject.m_IDUsuario = m_IDUsuario;
            dataObject.m_Fecha = m_Fecha;
            return dataObject;
        }
    }
}
