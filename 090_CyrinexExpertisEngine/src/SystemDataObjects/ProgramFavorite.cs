/*
 * Maps one row of table xProgramFavorite whose only columns are the two key Guids IDPrograma and
 * IDUsuario, so a row's whole content is its key. Setters call SetOriginal before storing, and
 * Clone copies both fields onto the base.Clone result.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable()]
    [Table("xProgramFavorite")]
    public class ProgramFavorite : DataObjectBase<ProgramFavorite>
    {
        protected Guid m_IDPrograma;
        protected Guid m_IDUsuario;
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
        // Methods
        public override ProgramFavorite Clone()
        {
            ProgramFavorite dataObject;
            dataObject = base.Clone();
            dataObject.m_IDPrograma = m_IDPrograma;
            dataObject.m_IDUsuario = m_IDUsuario;
            return dataObject;
        }
    }
}
